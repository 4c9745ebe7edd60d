' Fills in the DSADD OU branch of the shared command tree held in
' ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_. The branch sits at sub-slot 3 under
' sub-slot 0 of the entry chosen by parentIndeX_. InitializeDSADDOU first sets the branch
' collection's header fields and then allocates a nine-slot item array. It then builds each switch
' description in a local MyCommandItem and stores it in the slot equal to its Index. Every line
' reaches the branch by indexing, so the parent entry and its nested collections down to slot 3
' must already exist before the call.
Option Strict On
Option Explicit On

Module DSADD_OU_Declarations
	'
	' This module initializes the static Commands Collection objects with
	' the available command switches, useful to display them in the GUI and find their archive data
	' later on
	'
	Public Function InitializeDSADDOU(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        ' Count is set by hand and must equal the length of the array allocated below. New
        ' MyCommandItem(8) has upper bound 8, which gives slots 0 to 8, so Count is 9; adding or
        ' removing a switch means changing both.
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).SubCommandsCollection.Count = 9
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).SubCommandsCollection.IsEndOfBranch = True
        ' -1 lies outside the valid slot range 0 to 8, so no item starts out as the selected one.
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).SubCommandsCollection.ParentName = "DSADD OU"

        ' A new array replaces any items stored by an earlier call, so calling this again rebuilds
        ' the branch from empty rather than adding to it.
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).SubCommandsCollection.Item = New MyCommandItem(8) {}
        
		' Item0 Bstr OUDN (Required, text)
		Dim item0_ As MyCommandItem
		' This is the only entry with no Switch assigned, so Switch keeps its default, and it is
		' the only one marked IsRequired.
		item0_.DisplayName = "OUDN"
		item0_.Index = 0
		item0_.InputControlType = InputControlTypeEnum.TextBox
		item0_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
		item0_.AutoQuote = True
		' SyntaxPosition runs from 3 here up to 11 for Help, one step per array slot. A switch
		' inserted in the middle means shifting every later position.
		item0_.SyntaxPosition = 3
		item0_.IsRequired = True
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0) = item0_

		' Item1 Bstr Description (text)
		Dim item1_ As MyCommandItem
		item1_.DisplayName = "Description"
		item1_.Switch = "-desc"
		item1_.Index = 1
		item1_.InputControlType = InputControlTypeEnum.TextBox
		item1_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
		item1_.AutoQuote = True
		item1_.SyntaxPosition = 4
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).SubCommandsCollection.Item(1) = item1_

        ' Item2 Directory Server (selection)
        Dim item2_ As MyCommandItem
        item2_.DisplayName = "Server"
        item2_.Switch = "-s"
        item2_.Index = 2
		' The values 68 to 72 for Server, Domain, Connect as User, Password and Quiet Mode match
		' those used for the same switches in the Group and Quota declarations.
		item2_.SharedValuesGroupIndex = 68
        item2_.InputControlType = InputControlTypeEnum.TextBox
        ' Server lists the Domain switch and Domain lists the Server switch, each written between
        ' dashes, so the two entries point at each other.
        item2_.ExclusiveList = "-d-"
        item2_.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        item2_.AutoQuote = True
        item2_.SyntaxPosition = 5
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).SubCommandsCollection.Item(2) = item2_

        ' Item3 Directory Domain (selection)
        Dim item3_ As MyCommandItem
        item3_.DisplayName = "Domain"
        item3_.Switch = "-d"
		item3_.SharedValuesGroupIndex = 69
        item3_.Index = 3
        item3_.InputControlType = InputControlTypeEnum.TextBox
        item3_.ExclusiveList = "-s-"
        item3_.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        item3_.AutoQuote = True
        item3_.SyntaxPosition = 6
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).SubCommandsCollection.Item(3) = item3_

        ' Item4 Directory Credentials (selection)
        Dim item4_ As MyCommandItem
        item4_.DisplayName = "Connect as User"
        item4_.Switch = "-u"
        item4_.Index = 4
		item4_.SharedValuesGroupIndex = 70
        item4_.InputControlType = InputControlTypeEnum.TextBox
        item4_.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        item4_.AutoQuote = True
        item4_.SyntaxPosition = 7
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).SubCommandsCollection.Item(4) = item4_


        ' Item5 Directory Password (selection)
        Dim item5_ As MyCommandItem
        item5_.DisplayName = "Password"
		item5_.Switch = "-p"
		item5_.IsPassword = True
        item5_.Index = 5
		item5_.SharedValuesGroupIndex = 71
        item5_.InputControlType = InputControlTypeEnum.TextBox
        item5_.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        item5_.AutoQuote = True
        item5_.SyntaxPosition = 8
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).SubCommandsCollection.Item(5) = item5_

        ' Item6 Quiet Mode (no-input)
        Dim item6_ As MyCommandItem
        item6_.DisplayName = "Quiet Mode"
        item6_.Switch = "-q"
        item6_.Index = 6
		item6_.SharedValuesGroupIndex = 72
        ' The quiet flag is a CheckBox and, unlike the text entries, does not set AutoQuote.
        item6_.InputControlType = InputControlTypeEnum.CheckBox
        item6_.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        item6_.SyntaxPosition = 9
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).SubCommandsCollection.Item(6) = item6_

        ' Item7 InputOutput Format list
        Dim item7_ As MyCommandItem
        item7_.DisplayName = "Input/Output Format"
        ' Switch is empty because the switch text lives on the combo entries below; choosing UCO,
        ' for example, carries -uco.
        item7_.Switch = ""
        item7_.Index = 7
        item7_.InputControlType = InputControlTypeEnum.ComboBox
        item7_.ForceTextValueColorToSwitchColor = True
        item7_.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        item7_.SyntaxPosition = 10
        ' Upper bound 2 gives three entries, slots 0 to 2, which matches Count = 3 on the next
        ' line.
        item7_.ComboBoxItems.Item = New MyComboBoxItemStruct(2) {}
        item7_.ComboBoxItems.Count = 3
        item7_.ComboBoxItems.Item(0).DisplayName = "UC"
        item7_.ComboBoxItems.Item(0).Switch = "-uc"
        item7_.ComboBoxItems.Item(1).DisplayName = "UCO"
        item7_.ComboBoxItems.Item(1).Switch = "-uco"
        item7_.ComboBoxItems.Item(2).DisplayName = "UCI"
        item7_.ComboBoxItems.Item(2).Switch = "-uci"
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).SubCommandsCollection.Item(7) = item7_

		' Item8 Command Help (no-input)
		Dim item8_ As MyCommandItem
		' Help sets no InputControlType, so that field keeps its default. It is the only item here
		' with ExecuteOnDBLClick and IsHelpItem.
		item8_.DisplayName = "Help"
		item8_.Switch = "/?"
		item8_.Index = 8
		item8_.ExecuteOnDBLClick = True
		item8_.IsHelpItem = True
        item8_.PermanentBgColor = globalHelpItemBackgroundColoR_
		item8_.SyntaxPosition = 11
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).SubCommandsCollection.Item(8) = item8_

		' This always returns Nothing despite the declared return type, so callers see the result
		' only through the shared tree.
		Return Nothing
	End Function

End Module
