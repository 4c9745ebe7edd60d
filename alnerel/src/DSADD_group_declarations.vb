' Fills in the DSADD Group branch of the shared command tree at sub-slot 2 under sub-slot 0 of the
' entry chosen by parentIndeX_. It follows the same order as the OU and Quota declarations: header
' fields first, then a fresh item array, then one local MyCommandItem per switch stored at the
' slot equal to its Index. Two of its entries offer fixed choices through ComboBox lists. One of
' those lists is the shared yesNoCombO_ value and the other is built in place. The parent entry
' and its nested collections down to slot 2 must already exist, since every assignment reaches the
' branch by indexing.
Option Strict On
Option Explicit On

Module DSADD_Group_declarations
	'
	' This module initializes the static Commands Collection objects with
	' the available command switches, useful to display them in the GUI and find their archive data
	' later on
	'
	Public Function InitializeDSADDGroup(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        ' Count must match the array length set below. New MyCommandItem(13) has upper bound 13,
        ' which gives fourteen slots, 0 to 13.
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.Count = 14
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.IsEndOfBranch = True
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        ' ParentName is the only header value that differs in text between the branches; the other
        ' header flags are set the same way in all three declarations.
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.ParentName = "DSADD Group"

        ' A new array discards anything an earlier call stored, so each call rebuilds the fourteen
        ' entries from scratch.
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.Item = New MyCommandItem(13) {}

		' Item0 Bstr Group DN (Required, text)
		Dim item0_ As MyCommandItem
        ' As with the OU DN, this entry has no Switch assigned and is the only one here marked
        ' IsRequired.
        item0_.DisplayName = "Group DN"
		item0_.Index = 0
        item0_.InputControlType = InputControlTypeEnum.TextBox
		item0_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item0_.AutoQuote = True
		' SyntaxPosition climbs by one per slot, from 3 here to 16 for Help. Inserting a switch
		' means renumbering the later entries and raising both Count and the array bound.
		item0_.SyntaxPosition = 3
        item0_.IsRequired = True
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0) = item0_

		'Item1 Bstr Security Group (selection, secgrp)
        Dim item1_ As MyCommandItem
        item1_.DisplayName = "Security Group"
        item1_.Switch = "-secgrp"
        item1_.Index = 1
        item1_.InputControlType = InputControlTypeEnum.ComboBox
        item1_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item1_.AutoQuote = True
        item1_.SyntaxPosition = 4
        ' Rather than building its own list, this entry takes the prepared yesNoCombO_ collection,
        ' so the same choices appear wherever that value is used.
        item1_.ComboBoxItems = yesNoCombO_
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1) = item1_

        'Item2 Bstr Scope (selection, scope)
        Dim item2_ As MyCommandItem
        item2_.DisplayName = "Scope"
        item2_.Switch = "-scope"
        item2_.Index = 2
        item2_.InputControlType = InputControlTypeEnum.ComboBox
        item2_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item2_.AutoQuote = True
        item2_.SyntaxPosition = 5
        ' Upper bound 2 gives three entries, matching Count = 3. Each entry's Switch is a single
        ' letter rather than a dash switch: l for Domain Local, g for Global and u for Universal.
        item2_.ComboBoxItems.Item = New MyComboBoxItemStruct(2) {}
        item2_.ComboBoxItems.Count = 3
        item2_.ComboBoxItems.Item(0).DisplayName = "Domain Local"
        item2_.ComboBoxItems.Item(0).Switch = "l"
        item2_.ComboBoxItems.Item(1).DisplayName = "Global"
        item2_.ComboBoxItems.Item(1).Switch = "g"
        item2_.ComboBoxItems.Item(2).DisplayName = "Universal"
        item2_.ComboBoxItems.Item(2).Switch = "u"
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2) = item2_

        'Item3 Bstr SAM Name (-samid)
        Dim item3_ As MyCommandItem
        item3_.DisplayName = "SAM Name"
        item3_.Switch = "-samid"
        item3_.Index = 3
        item3_.InputControlType = InputControlTypeEnum.TextBox
        item3_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item3_.AutoQuote = True
        item3_.SyntaxPosition = 6
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.Item(3) = item3_


        'Item4 Bstr Group Description (-desc)
        Dim item4_ As MyCommandItem
        item4_.DisplayName = "Description"
        item4_.Switch = "-desc"
        item4_.Index = 4
        item4_.InputControlType = InputControlTypeEnum.TextBox
        item4_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item4_.AutoQuote = True
        item4_.SyntaxPosition = 7
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.Item(4) = item4_

        'Item5 Bstr Group Membership (memberof)
        Dim item5_ As MyCommandItem
        item5_.DisplayName = "Group Membership"
        item5_.Switch = "-memberof"
        item5_.Index = 5
        item5_.InputControlType = InputControlTypeEnum.TextBox
        item5_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item5_.AutoQuote = True
        item5_.SyntaxPosition = 8
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5) = item5_


        'Item6 Bstr Members (members)
        Dim item6_ As MyCommandItem
        item6_.DisplayName = "Members"
        item6_.Switch = "-members"
        item6_.Index = 6
        item6_.InputControlType = InputControlTypeEnum.TextBox
        item6_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item6_.AutoQuote = True
        item6_.SyntaxPosition = 9
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6) = item6_


        'Item7 Directory Server (selection)
        Dim item7_ As MyCommandItem
        item7_.DisplayName = "Server"
        item7_.Switch = "-s"
        ' The connection switches use the same SharedValuesGroupIndex values as the matching
        ' switches in the other two DSADD declarations: 68 for -s, 69 for -d, 70 for -u, 71 for -p
        ' and 72 for -q.
        item7_.SharedValuesGroupIndex = 68
        item7_.Index = 7
        item7_.InputControlType = InputControlTypeEnum.TextBox
        ' Server and Domain name each other's switch in ExclusiveList, with each switch wrapped in
        ' dashes.
        item7_.ExclusiveList = "-d-"
        ' In this command the connection entries use background group 2 and quiet and format use
        ' group 3. The OU and Quota declarations number these groups differently, so colours
        ' follow each command's own grouping rather than a fixed switch-to-colour rule.
        item7_.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        item7_.AutoQuote = True
        item7_.SyntaxPosition = 10
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7) = item7_

        'Item8 Directory Domain (selection)
        Dim item8_ As MyCommandItem
        item8_.DisplayName = "Domain"
        item8_.Switch = "-d"
        item8_.Index = 8
		item8_.SharedValuesGroupIndex = 69
        item8_.InputControlType = InputControlTypeEnum.TextBox
        item8_.ExclusiveList = "-s-"
        item8_.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        item8_.AutoQuote = True
        item8_.SyntaxPosition = 11
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8) = item8_

        'Item9 Directory Credentials (selection)
        Dim item9_ As MyCommandItem
        item9_.DisplayName = "Connect as User"
        item9_.Switch = "-u"
        item9_.Index = 9
		item9_.SharedValuesGroupIndex = 70
        item9_.InputControlType = InputControlTypeEnum.TextBox
        item9_.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        item9_.AutoQuote = True
        item9_.SyntaxPosition = 12
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9) = item9_

        'Item10 Directory Password (selection)
        Dim item10_ As MyCommandItem
        item10_.DisplayName = "Password"
        item10_.Switch = "-p"
        item10_.Index = 10
		item10_.SharedValuesGroupIndex = 71
        item10_.InputControlType = InputControlTypeEnum.TextBox
        ' IsPassword is set only on this entry.
        item10_.IsPassword = True
        item10_.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        item10_.AutoQuote = True
        item10_.SyntaxPosition = 13
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.Item(10) = item10_

        'Item11 Quiet Mode (no-input)
        Dim item11_ As MyCommandItem
        item11_.DisplayName = "Quiet Mode"
        item11_.Switch = "-q"
        item11_.Index = 11
		item11_.SharedValuesGroupIndex = 72
        ' Quiet Mode is a CheckBox and sets no AutoQuote, unlike the text entries.
        item11_.InputControlType = InputControlTypeEnum.CheckBox
        item11_.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        item11_.SyntaxPosition = 14
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.Item(11) = item11_

        ' Item12 InputOutput Format list
        Dim item12_ As MyCommandItem
        item12_.DisplayName = "Input/Output Format"
        ' The empty Switch means the emitted switch comes from the chosen combo entry below, such
        ' as -uci for UCI.
        item12_.Switch = ""
        item12_.Index = 12
        item12_.InputControlType = InputControlTypeEnum.ComboBox
        item12_.ForceTextValueColorToSwitchColor = True
        item12_.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        item12_.SyntaxPosition = 15
        ' Upper bound 2 gives three entries, slots 0 to 2, so Count = 3 below must stay in step
        ' with it.
        item12_.ComboBoxItems.Item = New MyComboBoxItemStruct(2) {}
        item12_.ComboBoxItems.Count = 3
        item12_.ComboBoxItems.Item(0).DisplayName = "UC"
        item12_.ComboBoxItems.Item(0).Switch = "-uc"
        item12_.ComboBoxItems.Item(1).DisplayName = "UCO"
        item12_.ComboBoxItems.Item(1).Switch = "-uco"
        item12_.ComboBoxItems.Item(2).DisplayName = "UCI"
        item12_.ComboBoxItems.Item(2).Switch = "-uci"
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.Item(12) = item12_

        ' Item13 Command Help (no-input)
        Dim item13_ As MyCommandItem
        ' Help leaves InputControlType and AutoQuote unset, so both keep their defaults. It is the
        ' only entry flagged ExecuteOnDBLClick and IsHelpItem.
        item13_.DisplayName = "Help"
        item13_.Switch = "/?"
        item13_.Index = 13
        item13_.ExecuteOnDBLClick = True
        item13_.IsHelpItem = True
        item13_.PermanentBgColor = globalHelpItemBackgroundColoR_
        item13_.SyntaxPosition = 16
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.Item(13) = item13_

		' This always returns Nothing, so callers must read the filled branch from the shared
		' tree.
		Return Nothing
	End Function

End Module
