''' <summary>
''' Builds the item collection for a command that deletes an option value on a reserved IP. It holds
''' a target server, a required target scope, a required reserved IP and option code, optional user
''' and vendor class names, and a help item. Items are created, numbered by itemCounter and appended
''' by growing mcic.Item with ReDim Preserve. Server and scope keep fixed positions 4 and 7, and
''' every later item takes its position from syntaxPosition.
''' </summary>
Module DHCP_Server_V4_Scope_Delete_ReservedOV
Public Function InitializeNetshDHCPServerV4ScopeDeleteReservedOVData() As MyCommandItemCollection
	Dim mcic As New MyCommandItemCollection
	mcic.ExtractDataOfSelectedItemOnly = False
	mcic.IsEndOfBranch = True
	mcic.CurrentlySelectedItemIndex = -1

	Dim mici As MyCommandItem

	' syntaxPosition starts at 6 here instead of 7. After server and scope advance it, reserved IP
	' gets 9, option code 10, user class 11, vendor class 12 and help 13.
	Dim itemCounter As Integer = -1 : Dim syntaxPosition As Integer = 6

	mici = InitializeMyCommandItem()
		itemCounter += 1: syntaxPosition += 1
			mici.Index = itemCounter
			mici.DisplayName = "target server"
			mici.SharedValuesGroupIndex = 9
			mici.InputControlType = InputControlTypeEnum.TextBox
			mici.AutoQuote = True
			mici.PermanentBgColor = alnerel.globalItemGroup_1_BackgroundColoR_
			' The counter stands at 7 for the server and 8 for the scope, but both items use their
			' fixed values 4 and 7.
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
			' User and vendor class items each set their own switch and
			' ConcatenateTextValueToPrevText. Neither is required.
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


		' Help is created with New, not InitializeMyCommandItem, so only the fields set below and
		' the type's defaults apply. It takes slot 6, the last.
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

			' Seven items in slots 0 to 6 give a Count of 7.
			mcic.Count = itemCounter + 1


		Return mcic
	End Function
End Module
