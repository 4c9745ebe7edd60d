' Builds the terminal field list for unmapping a domain root: required, auto-quoted text boxes for
' the \\domain\root name and the root target share, a Verbose check box with the verbose switch,
' and Help sending /?. Each item takes the next position from a local copy of the shared counter.
' As a result, the four items come in that order while the counter itself stays unchanged.
Imports alnerel.Declarations
Module Initialize_DFSUtil_Diagnostics_UnMap_Dom_Root_Data
	Function InitializeDFSUtilDiagnosticsUnMapDomRootData() As MyCommandItemCollection
		Dim SubMc As New MyCommandItemCollection
		SubMc.ExtractDataOfSelectedItemOnly = False
		SubMc.IsEndOfBranch = True
		SubMc.CurrentlySelectedItemIndex = -1
		Dim subMcItem As MyCommandItem
		subMcItem = New MyCommandItem
		Dim i As Integer = -1
		' Called from the diagnostics menu with the counter at 3, this yields positions 4, 5, 6
		' and 7.
		Dim currentSyntaxPosition As Integer = globalNextSyntaxPosition_
		''InputControl DFS Root Path
		subMcItem = InitializeMyCommandItem()
		i += 1
		currentSyntaxPosition += 1
		subMcItem.Index = i
		subMcItem.DisplayName = "DFS Name (\\domain\root)"
		subMcItem.InputControlType = InputControlTypeEnum.TextBox
		subMcItem.IsRequired = True
		subMcItem.AutoQuote = True
		subMcItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
		subMcItem.SyntaxPosition = currentSyntaxPosition
		ReDim Preserve SubMc.Item(i)
		SubMc.Item(i) = subMcItem
		
		''InputControl Root Target
		subMcItem = InitializeMyCommandItem()
		i += 1
		currentSyntaxPosition += 1
		subMcItem.Index = i
		subMcItem.DisplayName = "\\RootTargetServer\RootTargetShare"
		subMcItem.InputControlType = InputControlTypeEnum.TextBox
		subMcItem.IsRequired = True
		subMcItem.AutoQuote = True
		subMcItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
		subMcItem.SyntaxPosition = currentSyntaxPosition
		ReDim Preserve SubMc.Item(i)
		SubMc.Item(i) = subMcItem
		
		''Switch verbose
		subMcItem = InitializeMyCommandItem()
		i += 1
		currentSyntaxPosition += 1
		subMcItem.Index = i
		subMcItem.DisplayName = "Verbose"
		subMcItem.Switch = "verbose"
		subMcItem.InputControlType = InputControlTypeEnum.CheckBox
		' Verbose sets neither IsRequired nor AutoQuote, unlike the two path fields.
		subMcItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
		subMcItem.SyntaxPosition = currentSyntaxPosition
		ReDim Preserve SubMc.Item(i)
		SubMc.Item(i) = subMcItem
		
		''Help Sub
		subMcItem = New MyCommandItem
		i += 1
		currentSyntaxPosition += 1
		subMcItem.Index = i
		subMcItem.DisplayName = "Help"
		subMcItem.Switch = "/?"
		subMcItem.ExecuteOnDBLClick = True
		subMcItem.PermanentBgColor = globalHelpItemBackgroundColoR_
		subMcItem.IsHelpItem = True
		subMcItem.SyntaxPosition = currentSyntaxPosition
		ReDim Preserve SubMc.Item(i)
		SubMc.Item(i) = subMcItem
		' Four items leave i at 3, so Count is 4, matching the array length.
		SubMc.Count = i + 1
		Return SubMc
	End Function
	
End Module
