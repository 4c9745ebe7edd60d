' Builds the terminal field list for viewing the provider-cache-timeout key: a required,
' auto-quoted Client text box and a Help item sending /?. Positions come from a local copy of
' globalNextSyntaxPosition_, so the shared counter is not changed here.
Imports alnerel.Declarations
Module Initialize_DFSUtil_Client_Registry_PC_Timeout_Display_Data
	Function InitializeDFSUtilClientRegistryPCTimeoutDisplayData() As MyCommandItemCollection
		Dim SubMc As New MyCommandItemCollection
		SubMc.ExtractDataOfSelectedItemOnly = False
		SubMc.IsEndOfBranch = True
		SubMc.CurrentlySelectedItemIndex = -1
		Dim subMcItem As MyCommandItem
		subMcItem = New MyCommandItem
		Dim i As Integer = -1
		' With the counter at 4 on entry, Client gets position 5 and Help gets 6.
		Dim currentSyntaxPosition As Integer = globalNextSyntaxPosition_
		''InputControl ClientName
		subMcItem = InitializeMyCommandItem()
		i += 1
		currentSyntaxPosition += 1
		subMcItem.Index = i
		subMcItem.DisplayName = "Client"
		subMcItem.InputControlType = InputControlTypeEnum.TextBox
		subMcItem.IsRequired = True
		subMcItem.AutoQuote = True
		subMcItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
		subMcItem.SyntaxPosition = currentSyntaxPosition
		' ReDim Preserve grows the array by one while keeping earlier entries, so Item(i) exists
		' before the assignment.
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
		SubMc.Count = i + 1
		Return SubMc
	End Function
	
End Module
