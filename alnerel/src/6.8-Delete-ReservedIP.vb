''' <summary>
''' Builds the item collection for a command that deletes a reserved IP. It holds a target server, a
''' required target scope, a required reserved IP, a required MAC address and a help item. Each item
''' is created, numbered by itemCounter and appended by growing mcic.Item. Server and scope use
''' positions 4 and 7, and the remaining items take theirs from syntaxPosition.
''' </summary>
Module DHCP_Server_V4_Scope_Delete_ReservedIP
Public Function InitializeNetshDHCPServerV4ScopeDeleteReservedIPData() As MyCommandItemCollection
	Dim mcic As New MyCommandItemCollection
	mcic.ExtractDataOfSelectedItemOnly = False
	mcic.IsEndOfBranch = True
	mcic.CurrentlySelectedItemIndex = -1


	Dim mici As MyCommandItem

	' Both counters step for every item, including server and scope. So the reserved IP lands at
	' position 10, MAC address at 11 and help at 12.
	Dim itemCounter As Integer = -1 : Dim syntaxPosition As Integer = 7

	mici = InitializeMyCommandItem()
	itemCounter += 1: syntaxPosition += 1
		mici.Index = itemCounter
		mici.DisplayName = "target server"
		mici.SharedValuesGroupIndex = 9
		mici.InputControlType = InputControlTypeEnum.TextBox
		mici.AutoQuote = True
		mici.PermanentBgColor = alnerel.globalItemGroup_1_BackgroundColoR_
		mici.SyntaxPosition = 4
		ReDim Preserve mcic.Item(itemCounter)
		mcic.Item(itemCounter) = mici
	
	mici = InitializeMyCommandItem()
	itemCounter += 1: syntaxPosition += 1
		mici.Index = itemCounter
		mici.DisplayName = "target scope"
		mici.SharedValuesGroupIndex = 77
		mici.InputControlType = InputControlTypeEnum.TextBox
		mici.IsRequired = True
		mici.AutoQuote = True
		mici.PermanentBgColor = alnerel.globalItemGroup_1_BackgroundColoR_
		mici.SyntaxPosition = 7
		ReDim Preserve mcic.Item(itemCounter)
		mcic.Item(itemCounter) = mici


	' Reserved IP and MAC address follow the same pattern as in the add-reserved-IP builder,
	' including required status and positions 10 and 11.
	mici = InitializeMyCommandItem()
	itemCounter += 1: syntaxPosition += 1
		mici.Index = itemCounter
		mici.DisplayName = "reserved IP"
		mici.InputControlType = InputControlTypeEnum.TextBox
		mici.IsRequired = True
		mici.AutoQuote = True
		mici.PermanentBgColor = alnerel.globalItemGroup_1_BackgroundColoR_
		mici.SyntaxPosition = syntaxPosition
		ReDim Preserve mcic.Item(itemCounter)
		mcic.Item(itemCounter) = mici


	mici = InitializeMyCommandItem()
	itemCounter += 1: syntaxPosition += 1
		mici.Index = itemCounter
		mici.DisplayName = "MAC address"
		mici.InputControlType = InputControlTypeEnum.TextBox
		mici.IsRequired = True
		mici.AutoQuote = True
		mici.PermanentBgColor = alnerel.globalItemGroup_1_BackgroundColoR_
		mici.SyntaxPosition = syntaxPosition
		ReDim Preserve mcic.Item(itemCounter)
		mcic.Item(itemCounter) = mici


	' Help is built with New rather than InitializeMyCommandItem, so it carries only the fields
	' set below and the type's defaults. It takes the final slot, 4.
	Dim mici_help As New MyCommandItem
	itemCounter += 1: syntaxPosition += 1
		mici_help.Index = itemCounter
		mici_help.DisplayName = "Help"
		mici_help.Switch = "?"
		mici_help.ExecuteOnDBLClick = True
		mici_help.PermanentBgColor = alnerel.globalHelpItemBackgroundColoR_
		mici_help.IsHelpItem = True
		mici_help.SyntaxPosition = syntaxPosition
		ReDim Preserve mcic.Item(itemCounter)
		mcic.Item(itemCounter) = mici_help

		' Five items in slots 0 to 4 give a Count of 5.
		mcic.Count = itemCounter + 1


	Return mcic
	End Function
End Module
