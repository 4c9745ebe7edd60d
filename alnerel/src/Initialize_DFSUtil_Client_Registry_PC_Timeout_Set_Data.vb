' Builds the terminal field list for setting the provider-cache-timeout key: required Client and
' value (minutes) text boxes, both auto-quoted, then a Help item sending /?. Each field takes the
' next position from a local copy of the shared counter. As a result, the fields come in that
' order and the counter itself is left alone.
Imports alnerel.Declarations
Module Initialize_DFSUtil_Client_Registry_PC_Timeout_Set_Data
	Function InitializeDFSUtilClientRegistryPCTimeoutSetData() As MyCommandItemCollection
		Dim SubMc As New MyCommandItemCollection
		SubMc.ExtractDataOfSelectedItemOnly = False
		SubMc.IsEndOfBranch = True
		SubMc.CurrentlySelectedItemIndex = -1
		Dim subMcItem As MyCommandItem
		subMcItem = New MyCommandItem
		Dim i As Integer = -1
		' Called from the timeout menu with the counter at 4, Client gets 5, value gets 6 and Help
		' gets 7.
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
		ReDim Preserve SubMc.Item(i)
		SubMc.Item(i) = subMcItem
		''InputControl Value (minutes)
		subMcItem = InitializeMyCommandItem()
		i += 1
		currentSyntaxPosition += 1
		subMcItem.Index = i
		subMcItem.DisplayName = "value (minutes)"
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
		' Count is derived from the final index rather than the array, so an item added after this
		' line would not be counted; here three items give Count 3.
		SubMc.Count = i + 1
		Return SubMc
	End Function
	
End Module
