' Fills in the DSADD Quota branch of the shared command tree at sub-slot 4 under sub-slot 0 of the
' entry chosen by parentIndeX_. It follows the same order as the OU and Group declarations: header
' fields, then a fresh twelve-slot item array, then one local MyCommandItem per switch stored at
' the slot equal to its Index. Unlike those two, its first entry carries a switch, and three
' entries are marked IsRequired. The tree must already contain the parent entry and its nested
' collections down to slot 4.
Option Strict On
Option Explicit On

Module DSADD_Quota_declarations
	'
	' This module initializes the static Commands Collection objects with
	' the available command switches, useful to display them in the GUI and find their archive data
	' later on
	'
	Public Function InitializeDSADDQuota(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        ' Count must equal the array length below. New MyCommandItem(11) has upper bound 11, which
        ' gives slots 0 to 11, so Count is 12.
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4).SubCommandsCollection.Count = 12
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4).SubCommandsCollection.IsEndOfBranch = True
        ' -1 lies outside the slot range 0 to 11, so nothing starts selected.
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4).SubCommandsCollection.ParentName = "DSADD Quota"

        ' Reallocating the array drops items from any earlier call, so a repeat call rebuilds the
        ' branch instead of appending to it.
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4).SubCommandsCollection.Item = New MyCommandItem(11) {}

		' Item0 Bstr Partition DN (Required, text)
		Dim item0_ As MyCommandItem
		item0_.DisplayName = "Partition DN"
		' Unlike the DN entries of the OU and Group declarations, this required first entry has
		' its own switch, -part.
		item0_.Switch = "-part"
		item0_.Index = 0
		item0_.InputControlType = InputControlTypeEnum.TextBox
		item0_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item0_.AutoQuote = True
		' SyntaxPosition runs from 3 here to 14 for Help, one per slot in array order, so
		' inserting an entry means renumbering those after it.
		item0_.SyntaxPosition = 3
		item0_.IsRequired = True
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0) = item0_

		' Item1 Bstr Relative DN (text)
		Dim item1_ As MyCommandItem
		item1_.DisplayName = "Relative DN"
		item1_.Switch = "-rdn"
		item1_.Index = 1
		item1_.InputControlType = InputControlTypeEnum.TextBox
		item1_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item1_.AutoQuote = True
		item1_.SyntaxPosition = 4
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1) = item1_

		' Item2 Bstr AccountName (Required, text)
		Dim item2_ As MyCommandItem
		item2_.DisplayName = "Account Name"
		item2_.Switch = "-acct"
		item2_.Index = 2
		item2_.InputControlType = InputControlTypeEnum.TextBox
		item2_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item2_.AutoQuote = True
		item2_.SyntaxPosition = 5
		' Partition DN, Account Name and Quota Limit are the three entries marked IsRequired;
		' Relative DN and Description are not.
		item2_.IsRequired = True
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2) = item2_

		' Item3 Bstr Quota Limit (Required, text)
		Dim item3_ As MyCommandItem
		item3_.DisplayName = "Quota Limit"
		item3_.Switch = "-qlimit"
		item3_.Index = 3
		item3_.InputControlType = InputControlTypeEnum.TextBox
		item3_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item3_.AutoQuote = True
		item3_.SyntaxPosition = 6
		item3_.IsRequired = True
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3) = item3_

		' Item4 Bstr Description (text)
		Dim item4_ As MyCommandItem
		item4_.DisplayName = "Description"
		item4_.Switch = "-desc"
		item4_.Index = 4
		item4_.InputControlType = InputControlTypeEnum.TextBox
		item4_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item4_.AutoQuote = True
		item4_.SyntaxPosition = 7
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4) = item4_

		' Item5 Server Name (selection)
		Dim item5_ As MyCommandItem
		item5_.DisplayName = "Server"
		item5_.Switch = "-s"
		item5_.Index = 5
		' 68 is the same SharedValuesGroupIndex given to -s in the OU and Group declarations, as
		' are 69 to 72 for -d, -u, -p and -q below.
		item5_.SharedValuesGroupIndex = 68
		item5_.InputControlType = InputControlTypeEnum.TextBox
		' Server lists -d and Domain lists -s, so the two refer to each other through
		' ExclusiveList.
		item5_.ExclusiveList = "-d-"
		' Here the connection entries use background group 4 and quiet and format use group 5. The
		' object fields stay in group 1, as in the other two declarations.
		item5_.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        item5_.AutoQuote = True
		item5_.SyntaxPosition = 8
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4).SubCommandsCollection.Item(5) = item5_

		' Item6 Directory Domain (selection)
		Dim item6_ As MyCommandItem
		item6_.DisplayName = "Domain"
		item6_.Switch = "-d"
		item6_.Index = 6
		item6_.SharedValuesGroupIndex = 69
		item6_.InputControlType = InputControlTypeEnum.TextBox
		item6_.ExclusiveList = "-s-"
		item6_.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        item6_.AutoQuote = True
		item6_.SyntaxPosition = 9
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4).SubCommandsCollection.Item(6) = item6_

		' Item7 Directory Credentials (selection)
		Dim item7_ As MyCommandItem
		item7_.DisplayName = "Connect as User"
		item7_.Switch = "-u"
		item7_.Index = 7
		item7_.SharedValuesGroupIndex = 70
		' This is the only entry in these declarations that sets BrowseDialogType; the same switch
		' in the OU and Group branches leaves it at its default.
		item7_.BrowseDialogType = BrowseDialogTypeStruct.Users
		item7_.InputControlType = InputControlTypeEnum.TextBox
		item7_.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        item7_.AutoQuote = True
		item7_.SyntaxPosition = 10
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4).SubCommandsCollection.Item(7) = item7_

		' Item8 Directory Password (selection)
		Dim item8_ As MyCommandItem
		item8_.DisplayName = "Password"
		item8_.Switch = "-p"
		item8_.Index = 8
		item8_.SharedValuesGroupIndex = 71
		item8_.InputControlType = InputControlTypeEnum.TextBox
		' IsPassword is set only on the -p entry.
		item8_.IsPassword = True
		item8_.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        item8_.AutoQuote = True
		item8_.SyntaxPosition = 11
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4).SubCommandsCollection.Item(8) = item8_

		' Item9 Quiet Mode (no-input)
		Dim item9_ As MyCommandItem
		item9_.DisplayName = "Quiet Mode"
		item9_.Switch = "-q"
		item9_.Index = 9
		item9_.SharedValuesGroupIndex = 72
		' Quiet Mode is a CheckBox with no AutoQuote, unlike the text entries.
		item9_.InputControlType = InputControlTypeEnum.CheckBox
		item9_.PermanentBgColor = globalItemGroup_5_BackgroundColoR_
		item9_.SyntaxPosition = 12
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4).SubCommandsCollection.Item(9) = item9_

		' Item10 InputOutput Format list
		Dim item10_ As MyCommandItem
		item10_.DisplayName = "Input/Output Format"
		' The empty Switch leaves the switch text to the combo entries below, such as -uc for UC.
		item10_.Switch = ""
		item10_.Index = 10
		item10_.InputControlType = InputControlTypeEnum.ComboBox
		item10_.ForceTextValueColorToSwitchColor = True
		item10_.PermanentBgColor = globalItemGroup_5_BackgroundColoR_
		item10_.SyntaxPosition = 13
		' Upper bound 2 gives three entries, slots 0 to 2, matching Count = 3.
		item10_.ComboBoxItems.Item = New MyComboBoxItemStruct(2) {}
		item10_.ComboBoxItems.Count = 3
		item10_.ComboBoxItems.Item(0).DisplayName = "UC"
		item10_.ComboBoxItems.Item(0).Switch = "-uc"
		item10_.ComboBoxItems.Item(1).DisplayName = "UCO"
		item10_.ComboBoxItems.Item(1).Switch = "-uco"
		item10_.ComboBoxItems.Item(2).DisplayName = "UCI"
		item10_.ComboBoxItems.Item(2).Switch = "-uci"
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4).SubCommandsCollection.Item(10) = item10_

        ' Item11 Command Help (no-input)
		Dim item11_ As MyCommandItem
		' Help sets neither InputControlType nor AutoQuote. It is the only entry marked
		' ExecuteOnDBLClick and IsHelpItem.
		item11_.DisplayName = "Help"
		item11_.Switch = "/?"
		item11_.Index = 11
		item11_.ExecuteOnDBLClick = True
		item11_.IsHelpItem = True
		item11_.PermanentBgColor = globalHelpItemBackgroundColoR_
		item11_.SyntaxPosition = 14
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4).SubCommandsCollection.Item(11) = item11_

        ' This always returns Nothing; the filled branch is available only through the shared
        ' tree.
        Return Nothing
	End Function
End Module
