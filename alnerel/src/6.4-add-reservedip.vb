''' <summary>
''' Builds the item collection for a command that adds a reserved IP. It takes a target server, a
''' target scope, the reserved IP, a MAC address, a client name, a client comment and a client type,
''' and ends with a help item. Each item is created by InitializeMyCommandItem, given its slot in
''' Index, and appended by growing mcic.Item one slot at a time. itemCounter sets slot numbers and
''' syntaxPosition supplies positions for every item after server and scope, which keep fixed
''' positions 4 and 7.
''' </summary>
Module DHCP_Server_V4_Scope_Add_ReservedIP
Public Function InitializeNetshDHCPServerV4ScopeAddReservedIPData() As MyCommandItemCollection
	Dim mcic As New MyCommandItemCollection
	mcic.ExtractDataOfSelectedItemOnly = False
	mcic.IsEndOfBranch = True
	mcic.CurrentlySelectedItemIndex = -1


	Dim mici As MyCommandItem

	' Both counters advance for every item, including server and scope. The counter-based
	' positions are therefore reserved IP 10, MAC address 11, client name 12, comment 13, client
	' type 14 and help 15.
	Dim itemCounter As Integer = -1 : Dim syntaxPosition As Integer = 7

	mici = InitializeMyCommandItem()
	itemCounter += 1: syntaxPosition += 1
		mici.Index = itemCounter
		mici.DisplayName = "target server"
		' Group 9 for the server and group 77 for the scope are the same numbers set in each
		' builder of this kind shown here.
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


	' Client name and comment leave IsRequired unset. Only scope, reserved IP and MAC address are
	' marked required in this builder.
	mici = InitializeMyCommandItem()
	itemCounter += 1: syntaxPosition += 1
		mici.Index = itemCounter
		mici.DisplayName = "client name"
		mici.InputControlType = InputControlTypeEnum.TextBox
		mici.AutoQuote = True
		mici.PermanentBgColor = alnerel.globalItemGroup_1_BackgroundColoR_
		mici.SyntaxPosition = syntaxPosition
		ReDim Preserve mcic.Item(itemCounter)
		mcic.Item(itemCounter) = mici


	mici = InitializeMyCommandItem()
	itemCounter += 1: syntaxPosition += 1
		mici.Index = itemCounter
		mici.DisplayName = "client comment"
		mici.InputControlType = InputControlTypeEnum.TextBox
		mici.AutoQuote = True
		mici.PermanentBgColor = alnerel.globalItemGroup_1_BackgroundColoR_
		mici.SyntaxPosition = syntaxPosition
		ReDim Preserve mcic.Item(itemCounter)
		mcic.Item(itemCounter) = mici


	mici = InitializeMyCommandItem()
	itemCounter += 1: syntaxPosition += 1
		mici.Index = itemCounter
		mici.DisplayName = "Type of client"
		mici.InputControlType = InputControlTypeEnum.ComboBox
		mici.AutoQuote = True
		' The True, True call precedes the entries. Each SetComboBoxData takes its index from a
		' False, False call, so the three client types are numbered in listed order.
		IncrementComboIndex(True, True)
		SetComboBoxData(mici.ComboBoxItems, "DHCP (Default)", "dhcp", IncrementComboIndex(False, False))
		SetComboBoxData(mici.ComboBoxItems, "BOOTP", "bootp", IncrementComboIndex(False, False))
		SetComboBoxData(mici.ComboBoxItems, "BOTH", "both", IncrementComboIndex(False, False))
		mici.PermanentBgColor = alnerel.globalItemGroup_1_BackgroundColoR_
		mici.SyntaxPosition = syntaxPosition
		ReDim Preserve mcic.Item(itemCounter)
		mcic.Item(itemCounter) = mici


	' The help item is created with New instead of InitializeMyCommandItem, so it holds only the
	' fields set below plus the type's defaults. It always takes the final slot.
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

		' With eight items in slots 0 to 7, Count comes out as 8.
		mcic.Count = itemCounter + 1


	Return mcic
	End Function
End Module
