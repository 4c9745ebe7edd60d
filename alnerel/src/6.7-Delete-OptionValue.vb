''' <summary>
''' Builds the item collection for a command that deletes an option value in a scope. It holds a
''' target server, a required target scope, a required option code, optional user and vendor class
''' names, and a help item. Each item is created, given its slot from itemCounter and appended by
''' growing mcic.Item with ReDim Preserve. Server and scope use fixed positions 4 and 7, and the
''' rest take positions from syntaxPosition.
''' </summary>
Module DHCP_Server_V4_Scope_Delete_OptionValue
Public Function InitializeNetshDHCPServerV4ScopeDeleteOptionValueData() As MyCommandItemCollection
	Dim mcic As New MyCommandItemCollection
	mcic.ExtractDataOfSelectedItemOnly = False
	mcic.IsEndOfBranch = True
	mcic.CurrentlySelectedItemIndex = -1

	Dim mici As MyCommandItem

	' Both counters advance for every item, including the fixed ones. So option code gets position
	' 10, user class 11, vendor class 12 and help 13.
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
			mici.DisplayName = "option code"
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
			mici.DisplayName = "user class name"
			' The user and vendor items each carry their own switch text and set
			' ConcatenateTextValueToPrevText. Neither is marked required, unlike the option code.
			mici.Switch = "user="
			mici.InputControlType = InputControlTypeEnum.TextBox
			mici.AutoQuote = True
			mici.ConcatenateTextValueToPrevText = True
			mici.PermanentBgColor = alnerel.globalItemGroup_1_BackgroundColoR_
			mici.SyntaxPosition = syntaxPosition
			ReDim Preserve mcic.Item(itemCounter)
			mcic.Item(itemCounter) = mici

		mici = InitializeMyCommandItem()
			itemCounter += 1: syntaxPosition += 1
			mici.Index = itemCounter
			mici.DisplayName = "vendor class name"
			mici.Switch = "vendor="
			mici.InputControlType = InputControlTypeEnum.TextBox
			mici.AutoQuote = True
			mici.ConcatenateTextValueToPrevText = True
			mici.PermanentBgColor = alnerel.globalItemGroup_1_BackgroundColoR_
			mici.SyntaxPosition = syntaxPosition
			ReDim Preserve mcic.Item(itemCounter)
			mcic.Item(itemCounter) = mici


		' Help is created with New instead of InitializeMyCommandItem, so only the fields set
		' below and the type's defaults apply. It always occupies the last slot.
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

			' Six items in slots 0 to 5 give a Count of 6.
			mcic.Count = itemCounter + 1


		Return mcic
	End Function
End Module
