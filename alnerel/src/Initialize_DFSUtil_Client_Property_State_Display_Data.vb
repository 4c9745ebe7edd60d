' Builds the terminal option list for the client property-state display command: a required,
' auto-quoted DFS Path text box followed by a Help item that sends /?. The caller's
' globalNextSyntaxPosition_ is only read and copied into a local that rises by one per item. As a
' result, the path sits one position after the caller's level and Help one position after that.
Imports alnerel.Declarations
Module Initialize_DFSUtil_Client_Property_State_Display_Data
	Function InitializeDFSUtilClientPropertyStateDisplayData() As MyCommandItemCollection
		Dim SubMc As New MyCommandItemCollection
		SubMc.ExtractDataOfSelectedItemOnly = False
		SubMc.IsEndOfBranch = True
		SubMc.CurrentlySelectedItemIndex = -1
		Dim subMcItem As MyCommandItem
		subMcItem = New MyCommandItem
		Dim i As Integer = -1
		' Copying the shared counter keeps this builder from changing it, so its caller's later
		' siblings still start from the same level.
		Dim currentSyntaxPosition As Integer = globalNextSyntaxPosition_
		''InputControl DFS Path
		subMcItem = InitializeMyCommandItem()
		i += 1
		currentSyntaxPosition += 1
		subMcItem.Index = i
		subMcItem.DisplayName = "DFS Path"
		subMcItem.InputControlType = InputControlTypeEnum.TextBox
		subMcItem.IsRequired = True
		subMcItem.AutoQuote = True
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
		' Count is taken from the last index, not the array, so two items leave i at 1 and Count
		' at 2.
		SubMc.Count = i + 1
		Return SubMc
	End Function
	
End Module
