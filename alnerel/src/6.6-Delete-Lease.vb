''' <summary>
''' Builds the item collection for a command that deletes leases in a scope. It holds a target
''' server, a required target scope, a required combo choosing between all bad addresses and all RAS
''' server addresses, and a help item. Items are created, numbered by itemCounter and appended by
''' growing mcic.Item. Positions come from syntaxPosition, except server (4) and scope (7).
''' </summary>
Module DHCP_Server_V4_Scope_Delete_Lease
Public Function InitializeNetshDHCPServerV4ScopeDeleteLeaseData() As MyCommandItemCollection
		Dim mcic As New MyCommandItemCollection
		mcic.ExtractDataOfSelectedItemOnly = False
		mcic.IsEndOfBranch = True
		mcic.CurrentlySelectedItemIndex = -1

		Dim mici As MyCommandItem

		' Both counters advance for server and scope too, so the delete target gets position 10
		' and help gets 11.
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

		mici = InitializeMyCommandItem()
			itemCounter += 1: syntaxPosition += 1
			mici.Index = itemCounter
			mici.DisplayName = "delete target"
			mici.InputControlType = InputControlTypeEnum.ComboBox
			mici.IsRequired = True
			mici.AutoQuote = True
			' The True, True call runs before the two entries. Each entry's index then comes from
			' a False, False call in the order listed.
			IncrementComboIndex(True, True)
			SetComboBoxData(mici.ComboBoxItems, "All bad addresses", "allbadaddresses", IncrementComboIndex(False, False))
			SetComboBoxData(mici.ComboBoxItems, "All RAS server addresses", "allrasserveraddresses", IncrementComboIndex(False, False))
			mici.PermanentBgColor = alnerel.globalItemGroup_1_BackgroundColoR_
			mici.SyntaxPosition = syntaxPosition
			ReDim Preserve mcic.Item(itemCounter)
			mcic.Item(itemCounter) = mici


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

			' Four items in slots 0 to 3 give a Count of 4.
			mcic.Count = itemCounter + 1


		Return mcic
	End Function
End Module
