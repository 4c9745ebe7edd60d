' Builds the terminal field list for the client site-info command: a required, auto-quoted text
' box for a machine name or IP address, then a Help item sending /?. Positions run on from a local
' copy of the shared counter, leaving the counter untouched.
Imports alnerel.Declarations
Module Initialize_DFSUtil_Client_Site_Info_Data
	Function InitializeDFSUtilClientSiteInfoData() As MyCommandItemCollection
		Dim SubMc As New MyCommandItemCollection
		SubMc.ExtractDataOfSelectedItemOnly = False
		SubMc.IsEndOfBranch = True
		SubMc.CurrentlySelectedItemIndex = -1
		Dim subMcItem As MyCommandItem
		subMcItem = New MyCommandItem
		Dim i As Integer = -1
		' With the counter at 3 on entry, the address field gets 4 and Help gets 5.
		Dim currentSyntaxPosition As Integer = globalNextSyntaxPosition_
		''InputControl Machine Name/IP Address
		subMcItem = InitializeMyCommandItem()
		i += 1
		currentSyntaxPosition += 1
		subMcItem.Index = i
		subMcItem.DisplayName = "Machine Name/IP Address"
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
		' ExecuteOnDBLClick is set only on Help here, not on the address field.
		subMcItem.ExecuteOnDBLClick = True
		subMcItem.PermanentBgColor = globalHelpItemBackgroundColoR_
		subMcItem.IsHelpItem = True
		subMcItem.SyntaxPosition = currentSyntaxPosition
		ReDim Preserve SubMc.Item(i)
		SubMc.Item(i) = subMcItem
		' Two items leave i at 1, so Count is 2.
		SubMc.Count = i + 1
		Return SubMc
	End Function
	
End Module
