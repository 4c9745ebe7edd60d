' Builds the terminal field list for the diagnostics clean command: a required, auto-quoted
' \\server\share text box, a Verbose check box carrying the verbose switch, and Help sending /?.
' The three items take consecutive positions from a local copy of the shared counter. As a result,
' the share comes first and the counter is not changed.
Imports alnerel.Declarations
Module Initialize_DFSUtil_Diagnostics_Clean_Data
	Function InitializeDFSUtilDiagnosticsCleanData() As MyCommandItemCollection
		Dim SubMc As New MyCommandItemCollection
		SubMc.ExtractDataOfSelectedItemOnly = False
		SubMc.IsEndOfBranch = True
		SubMc.CurrentlySelectedItemIndex = -1
		Dim subMcItem As MyCommandItem
		subMcItem = New MyCommandItem
		Dim i As Integer = -1
		' Called from the diagnostics menu with the counter at 3, the share gets 4, Verbose gets 5
		' and Help gets 6.
		Dim currentSyntaxPosition As Integer = globalNextSyntaxPosition_
		''InputControl Share
		subMcItem = InitializeMyCommandItem()
		i += 1
		currentSyntaxPosition += 1
		subMcItem.Index = i
		subMcItem.DisplayName = "\\server\share"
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
		' Unlike the share field, Verbose sets neither IsRequired nor AutoQuote, and its check box
		' pairs with a switch word instead of typed text.
		subMcItem.InputControlType = InputControlTypeEnum.CheckBox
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
		' Three items leave i at 2, so Count is 3.
		SubMc.Count = i + 1
		Return SubMc
	End Function
	
End Module
