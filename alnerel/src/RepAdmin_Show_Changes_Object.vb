Module RepAdmin_Show_Changes_Object

	''' <summary>
	''' Builds the option list for the un-replicated changes command: 17 options at indexes 0 to 16,
	''' then the help entry at 17. Each entry advances the index and the syntax position together.
	''' It then grows the array by one slot and stores the item, so entries keep the order in which
	''' they are written here.
	''' </summary>
	Public Function InitializeRepAdminShowChangesObjectData() As MyCommandItemCollection

		Dim mCommands As New MyCommandItemCollection
		With mCommands
			' These flags are set before any item is added. A selected index of -1 matches no
			' entry, because entry indexes start at 0.
			.ExtractDataOfSelectedItemOnly = False
			.IsEndOfBranch = True
			.CurrentlySelectedItemIndex = -1

			Dim mItem As New MyCommandItem
			Dim aHelpItem As New MyCommandItem

			' Index starts at -1 and syntax position at globalNextSyntaxPosition_, so the first
			' increments give item 0 index 0 and position globalNextSyntaxPosition_ + 1. Every option
			' then keeps SyntaxPosition = globalNextSyntaxPosition_ + Index + 1; for example, item 4
			' sits at globalNextSyntaxPosition_ + 5.
			Dim aNextIndex As Integer = -1
			Dim aSyntaxPosition As Integer = globalNextSyntaxPosition_
			' ---------------------------------------------------------
			' item 0
			' ---------------------------------------------------------
			mItem = InitializeMyCommandItem()

			' command index
			aNextIndex = aNextIndex + 1
			aSyntaxPosition = aSyntaxPosition + 1

			mItem.Index = aNextIndex

			' Required and without a switch. Its choices supply the values that items 1 to 3 use
			' as keys in their DependencyPolicies.
			mItem.DisplayName = "Destination DSA_List"
			mItem.InputControlType = InputControlTypeEnum.ComboBox
			mItem.IsRequired = True
			mItem.AutoQuote = True

			' Called before the entries, with its return value discarded. Each entry below takes
			' its index from a further call, so entry indexes follow the order of these lines.
			IncrementComboIndex(True, True)
			' The values "site:", "nc:", "pnc:", "mnc:", "fsmo_pdc:", "fsmo_rid:", "fsmo_im:" and
			' "fsmo_istg:" reappear as keys in items 1 to 3. Renaming one here means renaming it
			' there as well.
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

			' ReDim Preserve raises the upper bound to the new index and keeps the earlier
			' entries. Without it, the assignment below would fall one slot past the end of the
			' array.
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
			' Keyed on the "site:" value from item 0's list. The two strings must stay identical
			' for the dependency to match.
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
			' One text field serves all three NC choices. Each key carries the same ^1~2 suffix as
			' the other dependencies in this list.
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
			' Only four of the six fsmo_ values from item 0 are keys here; fsmo_dnm and
			' fsmo_schema are not. Unlike items 1 and 2, this item is not marked required.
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

			' Items 4 and 5 are required text values with no switch. They take the group 4 colour,
			' apart from the target group above.
			mItem.DisplayName = "Source DSA Object GUID"
			mItem.IsRequired = True
			mItem.InputControlType = InputControlTypeEnum.TextBox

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

			mItem.DisplayName = "Naming Context"
			mItem.IsRequired = True
			mItem.InputControlType = InputControlTypeEnum.TextBox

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

			mItem.DisplayName = "Verbose"
			' Checkbox options set a switch but neither a text value nor
			' ConcatenateTextValueToPrevText.
			mItem.Switch = "/verbose"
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

			mItem.DisplayName = "Statistics"
			mItem.Switch = "/statistics"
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
			' item 8
			' ---------------------------------------------------------
			mItem = InitializeMyCommandItem()

			' command index
			aNextIndex = aNextIndex + 1
			aSyntaxPosition = aSyntaxPosition + 1

			mItem.Index = aNextIndex

			mItem.DisplayName = "No Incremental"
			mItem.Switch = "/noincremental"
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
			' item 9
			' ---------------------------------------------------------
			mItem = InitializeMyCommandItem()

			' command index
			aNextIndex = aNextIndex + 1
			aSyntaxPosition = aSyntaxPosition + 1

			mItem.Index = aNextIndex

			mItem.DisplayName = "Object Security"
			mItem.Switch = "/objectsecurity"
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
			' item 10
			' ---------------------------------------------------------
			mItem = InitializeMyCommandItem()

			' command index
			aNextIndex = aNextIndex + 1
			aSyntaxPosition = aSyntaxPosition + 1

			mItem.Index = aNextIndex

			mItem.DisplayName = "Ancestors"
			mItem.Switch = "/ancestors"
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
			' item 11
			' ---------------------------------------------------------
			mItem = InitializeMyCommandItem()

			' command index
			aNextIndex = aNextIndex + 1
			aSyntaxPosition = aSyntaxPosition + 1

			mItem.Index = aNextIndex

			mItem.DisplayName = "Attribute(s)"
			' Every switch in this list that ends in a colon also sets
			' ConcatenateTextValueToPrevText. Keep the two together when adding another such
			' switch.
			mItem.Switch = "/atts:"
			mItem.ConcatenateTextValueToPrevText = True
			mItem.InputControlType = InputControlTypeEnum.TextBox

			' cell appearance
			' background color 
			mItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_

			' cell syntax position
			' syntax position is the position of the item left to right in syntax representation
			mItem.SyntaxPosition = aSyntaxPosition

			ReDim Preserve .Item(aNextIndex)
			.Item(aNextIndex) = mItem

			' ---------------------------------------------------------
			' item 12
			' ---------------------------------------------------------
			mItem = InitializeMyCommandItem()

			' command index
			aNextIndex = aNextIndex + 1
			aSyntaxPosition = aSyntaxPosition + 1

			mItem.Index = aNextIndex

			mItem.DisplayName = "LDAP Filter"
			mItem.Switch = "/filter:"
			mItem.ConcatenateTextValueToPrevText = True
			mItem.InputControlType = InputControlTypeEnum.TextBox

			' cell appearance
			' background color 
			mItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_

			' cell syntax position
			' syntax position is the position of the item left to right in syntax representation
			mItem.SyntaxPosition = aSyntaxPosition

			ReDim Preserve .Item(aNextIndex)
			.Item(aNextIndex) = mItem

			' ---------------------------------------------------------
			' item 13
			' ---------------------------------------------------------
			mItem = InitializeMyCommandItem()

			' command index
			aNextIndex = aNextIndex + 1
			aSyntaxPosition = aSyntaxPosition + 1

			mItem.Index = aNextIndex

			mItem.DisplayName = "Home server DNS name"
			mItem.Switch = "/homeserver:"
			' Uses ServerComboBox rather than a plain ComboBox. It takes the group 1 colour of the
			' target options even though it carries a switch.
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
			' item 14
			' ---------------------------------------------------------
			mItem = InitializeMyCommandItem()

			' command index
			aNextIndex = aNextIndex + 1
			aSyntaxPosition = aSyntaxPosition + 1

			mItem.Index = aNextIndex

			mItem.DisplayName = "Domain\User"
			mItem.Switch = "/u:"
			mItem.AutoQuote = True
			' Group index 5 is also given to /u: in RepAdmin_Show_Connection.vb. The 6 and 74
			' below likewise match the /pw: and /retry items there.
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
			' item 15
			' ---------------------------------------------------------
			mItem = InitializeMyCommandItem()

			' command index
			aNextIndex = aNextIndex + 1
			aSyntaxPosition = aSyntaxPosition + 1

			mItem.Index = aNextIndex

			mItem.DisplayName = "User's password"
			' The key is item 14's switch string, not a combo value, so any change to "/u:" must
			' be repeated here. The item is marked required and sets IsPassword.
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
			' item 16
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

			' Created with New rather than InitializeMyCommandItem(), so the help entry does not
			' go through that function.
			aHelpItem = New MyCommandItem

			' command index
			aNextIndex = aNextIndex + 1
			' The help entry takes index 17. Its SyntaxPosition is set below from
			' globalNextSyntaxPosition_ itself, one less than item 0's position.
			aSyntaxPosition = aSyntaxPosition + 1

			aHelpItem.Index = aNextIndex
			' when executed, this command property will select the help item
			aHelpItem.DisplayName = "Help"
			' The show-connections list uses /help:showconn at this point instead.
			aHelpItem.Switch = "/help:showchanges"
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

			' Count is one past the last index: 17 options plus help gives 18. The array already
			' has exactly 18 slots, so no trim follows.
			.Count = aNextIndex + 1

		End With
		Return mCommands

	End Function

End Module
