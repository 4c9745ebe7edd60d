''' <summary>
''' Builds the item collection for a command that adds an IP range. It takes a target server, a
''' target scope, start and end IP, a client type and a BOOTP client limit, and ends with a help
''' item. Each item is created, numbered and appended to mcic.Item in turn, driven by two counters:
''' itemCounter gives the array slot and Index, and syntaxPosition supplies SyntaxPosition for every
''' item except the first two, which use fixed positions 4 and 7. The collection is returned marked
''' as end of branch, with selection index -1 and Count taken from the last slot filled.
''' </summary>
Module DHCP_Server_V4_Scope_Add_IPRange
Public Function InitializeNetshDHCPServerV4ScopeAddIPRangeData() As MyCommandItemCollection
	Dim mcic As New MyCommandItemCollection
	mcic.ExtractDataOfSelectedItemOnly = False
	mcic.IsEndOfBranch = True
	mcic.CurrentlySelectedItemIndex = -1


	Dim mici As MyCommandItem

	' itemCounter starts at -1 so the first increment gives slot 0. syntaxPosition is also bumped
	' for the two fixed-position items, so the first counter-based position is 10 (7 + 3), used by
	' start IP.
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
		' ReDim Preserve raises the upper bound to itemCounter and keeps earlier entries, so Item
		' holds exactly one slot per item added so far. Every block repeats this before storing
		' its item.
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
		mici.DisplayName = "start IP"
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
		mici.DisplayName = "end IP"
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
		mici.DisplayName = "Type of client"
		mici.InputControlType = InputControlTypeEnum.ComboBox
		mici.AutoQuote = True
		' The True, True call comes before any entry is added. Each entry then takes its index
		' from a False, False call, so DHCP, BOOTP and BOTH are numbered in the order listed.
		IncrementComboIndex(True, True)
		SetComboBoxData(mici.ComboBoxItems, "DHCP (Default)", "dhcp", IncrementComboIndex(False, False))
		SetComboBoxData(mici.ComboBoxItems, "BOOTP", "bootp", IncrementComboIndex(False, False))
		SetComboBoxData(mici.ComboBoxItems, "BOTH", "both", IncrementComboIndex(False, False))
		mici.PermanentBgColor = alnerel.globalItemGroup_1_BackgroundColoR_
		mici.SyntaxPosition = syntaxPosition
		ReDim Preserve mcic.Item(itemCounter)
		mcic.Item(itemCounter) = mici
		
	mici = InitializeMyCommandItem()
	itemCounter += 1: syntaxPosition += 1
		mici.Index = itemCounter
		mici.DisplayName = "Maximum number of BOOTP clients"
		' This is the only item in this builder with a dependency policy; the string is stored as
		' written.
		mici.DependencyPolicies = "bootp^14~24"
		mici.InputControlType = InputControlTypeEnum.TextBox
		mici.AutoQuote = True
		mici.PermanentBgColor = alnerel.globalItemGroup_1_BackgroundColoR_
		mici.SyntaxPosition = syntaxPosition
		ReDim Preserve mcic.Item(itemCounter)
		mcic.Item(itemCounter) = mici


	' The help item is made with New rather than InitializeMyCommandItem, so only the fields set
	' below and the type's defaults apply. It takes the last slot (6) and position 14.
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

		' Slots are 0-based, so Count is the last slot plus one: seven items in slots 0 to 6.
		mcic.Count = itemCounter + 1


	Return mcic
	End Function
End Module
