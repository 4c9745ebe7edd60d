Module RepAdmin_Show_Connection

	''' <summary>
	''' Builds the option list for the show-connections command: 11 options at indexes 0 to 10, then
	''' the help entry at 11. Each entry advances the index and the syntax position together and
	''' grows the array by one slot, so entries keep their written order.
	''' </summary>
	Public Function InitializeRepAdminShowConnectionData() As MyCommandItemCollection

		Dim mCommands As New MyCommandItemCollection
		With mCommands
			.ExtractDataOfSelectedItemOnly = False
			.IsEndOfBranch = True
			.CurrentlySelectedItemIndex = -1

			Dim mItem As New MyCommandItem
			Dim aHelpItem As New MyCommandItem

			Dim aNextIndex As Integer = -1
			' The first option lands at globalNextSyntaxPosition_ + 1, and each option keeps
			' SyntaxPosition = globalNextSyntaxPosition_ + Index + 1. For example, item 7 sits at
			' globalNextSyntaxPosition_ + 8.
			Dim aSyntaxPosition As Integer = globalNextSyntaxPosition_
			' ---------------------------------------------------------
			' item 0
			' ---------------------------------------------------------
			mItem = InitializeMyCommandItem()

			' command index
			aNextIndex = aNextIndex + 1
			aSyntaxPosition = aSyntaxPosition + 1

			mItem.Index = aNextIndex

			' Unlike the show-changes object list, this target list is not marked required. Its
			' values are still the keys that items 1 to 3 depend on.
			mItem.DisplayName = "DSA_List"
			mItem.InputControlType = InputControlTypeEnum.ComboBox
			mItem.AutoQuote = True

			' Called before the entries, with its return value discarded. Each entry takes its
			' index from a further call, in the order of these lines.
			IncrementComboIndex(True, True)
			SetComboBoxData(mItem.ComboBoxItems, "All DSAs in the enterprise/forest/configuration set", "*", IncrementComboIndex(False, False))
			SetComboBoxData(mItem.ComboBoxItems, "All DSAs in site", "site:", IncrementComboIndex(False, False))
			SetComboBoxData(mItem.ComboBoxItems, "All GCs in the enterprise", "gc:", IncrementComboIndex(False, False))
			SetComboBoxData(mItem.ComboBoxItems, "All DSAs hosting NC", "nc:", IncrementComboIndex(False, False))
			SetComboBoxData(mItem.ComboBoxItems, "All DSAs hosting a partial copy of NC", "pnc:", IncrementComboIndex(False, False))
			SetComboBoxData(mItem.ComboBoxItems, "All DSAs hosting a master copy of NC", "mnc:", IncrementComboIndex(False, False))
			SetComboBoxData(mItem.ComboBoxItems, "FSMO PDC", "fsmo_pdc:", IncrementComboIndex(False, False))
			SetComboBoxData(mItem.ComboBoxItems, "FSMO DNM", "fsmo_dnm:", IncrementComboIndex(False, False))
			SetComboBoxData(mItem.ComboBoxItems, "FSMO Schema", "fsmo_schema:", IncrementComboIndex(False, False))
			SetComboBoxData(mItem.ComboBoxItems, "FSMO RID", "fsmo_rid:", IncrementComboIndex(False, False))
			SetComboBoxData(mItem.ComboBoxItems, "FSMO IM", "fsmo_im:", IncrementComboIndex(False, False))
			SetComboBoxData(mItem.ComboBoxItems, "FSMO ISTG", "fsmo_istg:", IncrementComboIndex(False, False))

			' combos values shall always be displayed in switch color
			mItem.ForceTextValueColorToSwitchColor = True
			' filter colors are set when building filter commands in BuildItemProperties()
			mItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

			' cell syntax position
			' syntax position is the position of the item left to right in syntax representation
			mItem.SyntaxPosition = aSyntaxPosition

			' ReDim Preserve raises the upper bound to the new index and keeps earlier entries.
			' The assignment below needs that slot to exist.
			ReDim Preserve .Item(aNextIndex)
			.Item(aNextIndex) = mItem

			' ---------------------------------------------------------
			' item 1
			' ---------------------------------------------------------
			mItem = InitializeMyCommandItem()

			' command index
			aNextIndex = aNextIndex + 1
			aSyntaxPosition = aSyntaxPosition + 1

			mItem.Index = aNextIndex

			mItem.DisplayName = "Site name"
			' Keyed on the "site:" value from item 0's list. The two strings must stay identical.
			mItem.DependencyPolicies = "site:^1~2"
			mItem.InputControlType = InputControlTypeEnum.TextBox
			mItem.AutoQuote = True
			mItem.IsRequired = True
			mItem.ConcatenateTextValueToPrevText = True

			' filter colors are set when building filter commands in BuildItemProperties()
			mItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

			' cell syntax position
			' syntax position is the position of the item left to right in syntax representation
			mItem.SyntaxPosition = aSyntaxPosition

			ReDim Preserve .Item(aNextIndex)
			.Item(aNextIndex) = mItem
			' ---------------------------------------------------------
			' item 2
			' ---------------------------------------------------------
			mItem = InitializeMyCommandItem()

			' command index
			aNextIndex = aNextIndex + 1
			aSyntaxPosition = aSyntaxPosition + 1

			mItem.Index = aNextIndex

			mItem.DisplayName = "NC"
			mItem.DependencyPolicies = "nc:^1~2,pnc:^1~2,mnc:^1~2"
			mItem.InputControlType = InputControlTypeEnum.TextBox
			mItem.AutoQuote = True
			mItem.IsRequired = True
			mItem.ConcatenateTextValueToPrevText = True

			' filter colors are set when building filter commands in BuildItemProperties()
			mItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

			' cell syntax position
			' syntax position is the position of the item left to right in syntax representation
			mItem.SyntaxPosition = aSyntaxPosition

			ReDim Preserve .Item(aNextIndex)
			.Item(aNextIndex) = mItem

			' ---------------------------------------------------------
			' item 3
			' ---------------------------------------------------------
			mItem = InitializeMyCommandItem()

			' command index
			aNextIndex = aNextIndex + 1
			aSyntaxPosition = aSyntaxPosition + 1

			mItem.Index = aNextIndex

			mItem.DisplayName = "FSMO DN/RDN"
			' fsmo_dnm and fsmo_schema from item 0 are not among these keys. Unlike items 1 and 2,
			' this item is not marked required.
			mItem.DependencyPolicies = "fsmo_pdc:^1~2,fsmo_rid:^1~2,fsmo_im:^1~2,fsmo_istg:^1~2"
			mItem.InputControlType = InputControlTypeEnum.TextBox
			mItem.AutoQuote = True
			mItem.ConcatenateTextValueToPrevText = True

			' filter colors are set when building filter commands in BuildItemProperties()
			mItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

			' cell syntax position
			' syntax position is the position of the item left to right in syntax representation
			mItem.SyntaxPosition = aSyntaxPosition

			ReDim Preserve .Item(aNextIndex)
			.Item(aNextIndex) = mItem

			' ---------------------------------------------------------
			' item 4
			' ---------------------------------------------------------
			mItem = InitializeMyCommandItem()

			' command index
			aNextIndex = aNextIndex + 1
			aSyntaxPosition = aSyntaxPosition + 1

			mItem.Index = aNextIndex

			' Required and without a switch. Items 4 and 5 share the group 4 colour, although item
			' 5 is an optional /from: switch.
			mItem.DisplayName = "Server RDN/Container DN/DSA GUID"
			mItem.IsRequired = True
			mItem.InputControlType = InputControlTypeEnum.TextBox
			'The user must type the server name here.

			' cell appearance
			' background color 
			mItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_

			' cell syntax position
			' syntax position is the position of the item left to right in syntax representation
			mItem.SyntaxPosition = aSyntaxPosition

			ReDim Preserve .Item(aNextIndex)
			.Item(aNextIndex) = mItem
			' ---------------------------------------------------------
			' item 5
			' ---------------------------------------------------------
			mItem = InitializeMyCommandItem()

			' command index
			aNextIndex = aNextIndex + 1
			aSyntaxPosition = aSyntaxPosition + 1

			mItem.Index = aNextIndex

			mItem.DisplayName = "From Server RDN"
			' Like every switch here that ends in a colon, it also sets
			' ConcatenateTextValueToPrevText.
			mItem.Switch = "/from:"
			mItem.ConcatenateTextValueToPrevText = True
			mItem.InputControlType = InputControlTypeEnum.TextBox
			'The user must type the server name here.

			' cell appearance
			' background color 
			mItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_

			' cell syntax position
			' syntax position is the position of the item left to right in syntax representation
			mItem.SyntaxPosition = aSyntaxPosition

			ReDim Preserve .Item(aNextIndex)
			.Item(aNextIndex) = mItem

			' ---------------------------------------------------------
			' item 6
			' ---------------------------------------------------------
			mItem = InitializeMyCommandItem()

			' command index
			aNextIndex = aNextIndex + 1
			aSyntaxPosition = aSyntaxPosition + 1

			mItem.Index = aNextIndex

			mItem.DisplayName = "Intersite"
			mItem.Switch = "/intersite"
			mItem.InputControlType = InputControlTypeEnum.CheckBox

			' cell appearance
			' background color 
			mItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_

			' cell syntax position
			' syntax position is the position of the item left to right in syntax representation
			mItem.SyntaxPosition = aSyntaxPosition

			ReDim Preserve .Item(aNextIndex)
			.Item(aNextIndex) = mItem

			' ---------------------------------------------------------
			' item 7
			' ---------------------------------------------------------
			mItem = InitializeMyCommandItem()

			' command index
			aNextIndex = aNextIndex + 1
			aSyntaxPosition = aSyntaxPosition + 1

			mItem.Index = aNextIndex

			mItem.DisplayName = "Home server DNS name"
			mItem.Switch = "/homeserver:"
			mItem.InputControlType = InputControlTypeEnum.TextBox
			mItem.ConcatenateTextValueToPrevText = True

			' cell appearance
			' background color 
			mItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

			' cell syntax position
			' syntax position is the position of the item left to right in syntax representation
			mItem.SyntaxPosition = aSyntaxPosition

			ReDim Preserve .Item(aNextIndex)
			.Item(aNextIndex) = mItem

			' ---------------------------------------------------------
			' item 8
			' ---------------------------------------------------------
			mItem = InitializeMyCommandItem()

			' command index
			aNextIndex = aNextIndex + 1
			aSyntaxPosition = aSyntaxPosition + 1

			mItem.Index = aNextIndex

			mItem.DisplayName = "Domain\User"
			mItem.Switch = "/u:"
			mItem.AutoQuote = True
			' Group indexes 5, 6 and 74 on /u:, /pw: and /retry match the same switches in
			' RepAdmin_Show_Changes_Object.vb.
			mItem.SharedValuesGroupIndex = 5
			mItem.ConcatenateTextValueToPrevText = True
			mItem.InputControlType = InputControlTypeEnum.TextBox
			mItem.BrowseDialogType = BrowseDialogTypeStruct.Users
			mItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_

			' cell syntax position
			' syntax position is the position of the item left to right in syntax representation
			mItem.SyntaxPosition = aSyntaxPosition

			ReDim Preserve .Item(aNextIndex)
			.Item(aNextIndex) = mItem

			' ---------------------------------------------------------
			' item 9
			' ---------------------------------------------------------
			mItem = InitializeMyCommandItem()

			' command index
			aNextIndex = aNextIndex + 1
			aSyntaxPosition = aSyntaxPosition + 1

			mItem.Index = aNextIndex

			mItem.DisplayName = "User's password"
			' Keyed on item 8's switch string "/u:", so any change to that switch must be repeated
			' here.
			mItem.DependencyPolicies = "/u:^1~2"
			mItem.Switch = "/pw:"
			mItem.SharedValuesGroupIndex = 6
			mItem.IsRequired = True
			mItem.ConcatenateTextValueToPrevText = True
			mItem.InputControlType = InputControlTypeEnum.TextBox
			mItem.IsPassword = True
			mItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_

			' cell syntax position
			' syntax position is the position of the item left to right in syntax representation
			mItem.SyntaxPosition = aSyntaxPosition

			ReDim Preserve .Item(aNextIndex)
			.Item(aNextIndex) = mItem

			' ---------------------------------------------------------
			' item 10
			' ---------------------------------------------------------
			mItem = InitializeMyCommandItem()

			' command index
			aNextIndex = aNextIndex + 1
			aSyntaxPosition = aSyntaxPosition + 1

			mItem.Index = aNextIndex

			mItem.DisplayName = "Retry failed DC binding"
			mItem.Switch = "/retry"
			mItem.InputControlType = InputControlTypeEnum.CheckBox
			mItem.SharedValuesGroupIndex = 74

			' cell appearance
			' background color 
			mItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_

			' cell syntax position
			' syntax position is the position of the item left to right in syntax representation
			mItem.SyntaxPosition = aSyntaxPosition

			ReDim Preserve .Item(aNextIndex)
			.Item(aNextIndex) = mItem

			' Built with New rather than InitializeMyCommandItem(). Its SyntaxPosition is
			' globalNextSyntaxPosition_, one below item 0's.
			aHelpItem = New MyCommandItem

			' command index
			aNextIndex = aNextIndex + 1
			aSyntaxPosition = aSyntaxPosition + 1

			aHelpItem.Index = aNextIndex
			' when executed, this command property will select the help item
			aHelpItem.DisplayName = "Help"
			' The show-changes object list uses /help:showchanges at this point instead.
			aHelpItem.Switch = "/help:showconn"
			' when help button is pressed
			aHelpItem.ExecuteOnDBLClick = True

			' background color 
			aHelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
			aHelpItem.IsHelpItem = True

			' syntax position is the position of the item left to right in syntax representation
			' cell syntax position
			aHelpItem.SyntaxPosition = globalNextSyntaxPosition_

			ReDim Preserve .Item(aNextIndex)
			.Item(aNextIndex) = aHelpItem

			' Twelve entries: 11 options plus help. The array was grown to exactly this size, so
			' no trim follows.
			.Count = aNextIndex + 1

		End With
		Return mCommands

	End Function

End Module
