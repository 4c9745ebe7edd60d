''' <summary>
''' Fills a sibling node of the shared tree ADCommandsVirtualListviewTrEE_ with fifteen option items
''' that mirror the switches of the Windows dsquery quota command. The node is reached from the
''' caller's root entry through child 4 and then child 7, one slot before the node the partition
''' initializer fills, so that parent collection must already hold both. Header fields are set and
''' the fifteen-slot item array is allocated before any item is stored, because every store writes
''' into that array. Unlike the partition list, this list has a leading Start Node value, the
''' account and quota-limit filters, and a Global Catalog flag.
''' </summary>
Module DSQUERY_Quota_Declarations
    ' This method does the initialization of all the dsquery's quota subcommands...
    Public Function InitializeDSQUERYQuota(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        Dim OJO As New MyCommandItemCollection
        ' The locals are not used in declaration order: opi7 builds slot 0, CommandItemTemp6
        ' builds slot 1, and so on. Find an item by the slot it is stored in, not by its variable
        ' name.
        Dim CommandItemTemp1, CommandItemTemp2, CommandItemTemp3, CommandItemTemp4, _
            CommandItemTemp5, CommandItemTemp6, CommandItemTemp7, opi, opi2, opi3, opi4, _
            opi5, opi6, opi7, CommandItemTemp8 As MyCommandItem

        ' Count 15 matches the array below, whose upper bound is 14 (slots 0 to 14). The two
        ' values must be changed together.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item( _
        4).SubCommandsCollection.Item(7).SubCommandsCollection.Count = 15

        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item( _
        4).SubCommandsCollection.Item(7).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False

        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item( _
        4).SubCommandsCollection.Item(7).SubCommandsCollection.IsEndOfBranch = True

        ' -1 leaves no row selected, since 0 would already point at Start Node.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item( _
        4).SubCommandsCollection.Item(7).SubCommandsCollection.CurrentlySelectedItemIndex = -1

        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item( _
        4).SubCommandsCollection.Item(7).SubCommandsCollection.ParentName = "DSQUERY Quota"

        ' New MyCommandItem(14) {} allocates slots 0 through 14. The stores below fill each slot
        ' with the item whose Index equals it.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item( _
        4).SubCommandsCollection.Item(7).SubCommandsCollection.Item = New MyCommandItem(14) {}

        '==============================1 of 15
        With opi7
            ' Start Node has no Switch and takes the first SyntaxPosition, 3, ahead of every
            ' switch, matching dsquery quota's positional start-node argument. Its combo array has
            ' upper bound 0, which holds exactly the one domainroot entry that Count = 1 declares.
            .DisplayName = "Start Node"
            .Index = 0
            .InputControlType = InputControlTypeEnum.TextAndComboBox
            .ComboBoxItems.Item = New MyComboBoxItemStruct(0) {}
            .ComboBoxItems.Count = 1
            .ComboBoxItems.Item(0).DisplayName = "Domain root"
            .ComboBoxItems.Item(0).Switch = "domainroot"
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 3
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0) = opi7
        '==============================2 of 15
        With CommandItemTemp6
            ' This is the same -o choice between dn and rdn as in the partition list. Here it sits
            ' at SyntaxPosition 4 because Start Node takes 3.
            .DisplayName = "Output Format"
            .Switch = "-o"
            .Index = 1
            .InputControlType = InputControlTypeEnum.TextAndComboBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 4

            .ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
            .ComboBoxItems.Count = 2

            '-o in (dn, rdn)
            .ComboBoxItems.Item(0).DisplayName = "Distinguished Name"
            .ComboBoxItems.Item(0).Switch = "dn"

            .ComboBoxItems.Item(1).DisplayName = "Relative Distinguished Name"
            .ComboBoxItems.Item(1).Switch = "rdn"
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(7).SubCommandsCollection.Item(1) = CommandItemTemp6
        '==============================3 of 15
        With CommandItemTemp3
            ' -acct and -qlimit are text filters found only in this list. Both use the group 1
            ' colour with the other query options.
            .DisplayName = "Account Name"
            .Switch = "-acct"
            .Index = 2
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 5
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(7).SubCommandsCollection.Item(2) = CommandItemTemp3

        '==============================4 of 15
        With CommandItemTemp1
            .DisplayName = "Quota Limit"
            .Switch = "-qlimit"
            .Index = 3
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 6
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(7).SubCommandsCollection.Item(3) = CommandItemTemp1

        '==============================5 of 15
        With opi3
            ' Description ends the group 1 items at SyntaxPosition 7.
            .DisplayName = "Description"
            .Switch = "-desc"
            .Index = 4
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4) = opi3
        '==============================6 of 15
        With opi6
            ' Server and Domain reference each other through ExclusiveList (-d- and -s-). These
            ' two items, user and password use the same SharedValuesGroupIndex values, 68 to 71,
            ' as their partition-list counterparts.
            .DisplayName = "Server"
            .Switch = "-s"
            .Index = 5
            .SharedValuesGroupIndex = 68
            .InputControlType = InputControlTypeEnum.TextBox
            .ExclusiveList = "-d-"
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 8
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5) = opi6
        '==============================7 of 15
        With opi
            .DisplayName = "Domain"
            .Switch = "-d"
            .Index = 6
            .SharedValuesGroupIndex = 69
            .InputControlType = InputControlTypeEnum.TextBox
            .ExclusiveList = "-s-"
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 9
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(7).SubCommandsCollection.Item(6) = opi
        '==============================8 of 15
        With CommandItemTemp5
            .DisplayName = "Connect as User"
            .Switch = "-u"
            .Index = 7
            .SharedValuesGroupIndex = 70
            ' Users is chosen as the browse dialog kind for this text field, the same as in the
            ' partition list.
            .BrowseDialogType = BrowseDialogTypeStruct.Users
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 10
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(7).SubCommandsCollection.Item(7) = CommandItemTemp5
        '==============================9 of 15
        With opi2
            .DisplayName = "Password"
            .Switch = "-p"
            .Index = 8
            .SharedValuesGroupIndex = 71
            .InputControlType = InputControlTypeEnum.TextBox
            ' IsPassword marks this text as a password. The item is otherwise a quoted text box in
            ' the group 2 colour.
            .IsPassword = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 11
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(7).SubCommandsCollection.Item(8) = opi2
        '==============================10 of 15
        With opi4
            .DisplayName = "Quiet Mode"
            .Switch = "-q"
            .Index = 9
            ' Quiet Mode repeats SharedValuesGroupIndex 72 from the partition list. The recursion
            ' and Global Catalog items set none.
            .SharedValuesGroupIndex = 72
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = 12
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(7).SubCommandsCollection.Item(9) = opi4

        '==============================11 of 15
        With CommandItemTemp2
            .DisplayName = "Use Recursion/Referrals"
            .Switch = "-r"
            .Index = 10
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = 13
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(7).SubCommandsCollection.Item(10) = CommandItemTemp2

        '==============================12 of 15
        With CommandItemTemp4
            ' -gc appears only in this list. Like the other check boxes in the group 3 colour, it
            ' sets no AutoQuote because it adds a switch without a value.
            .DisplayName = "Use Global Catalog"
            .Switch = "-gc"
            .Index = 11
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = 14
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(7).SubCommandsCollection.Item(11) = CommandItemTemp4

        '==============================13 of 15
        With opi5
            ' Result Limit is the only item in the group 4 colour, at SyntaxPosition 15.
            .DisplayName = "Result Limit"
            .Switch = "-limit"
            .Index = 12
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 15
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(7).SubCommandsCollection.Item(12) = opi5

        '==============================14 of 15
        With CommandItemTemp7
            .DisplayName = "Input/Output Format"
            ' Switch is empty because the chosen combo entry supplies the whole switch (-uc, -uco
            ' or -uci). The item is therefore flagged to colour its value like a switch.
            .Switch = ""
            .Index = 13
            .InputControlType = InputControlTypeEnum.TextAndComboBox
            .ForceTextValueColorToSwitchColor = True
            .PermanentBgColor = globalItemGroup_5_BackgroundColoR_
            .SyntaxPosition = 16

            ' Upper bound 2 gives the three entries that Count = 3 declares.
            .ComboBoxItems.Item = New MyComboBoxItemStruct(2) {}
            .ComboBoxItems.Count = 3

            'VALUE in (-uc, -uco, -uci)
            .ComboBoxItems.Item(0).DisplayName = "UC"
            .ComboBoxItems.Item(0).Switch = "-uc"

            .ComboBoxItems.Item(1).DisplayName = "UCO"
            .ComboBoxItems.Item(1).Switch = "-uco"

            .ComboBoxItems.Item(2).DisplayName = "UCI"
            .ComboBoxItems.Item(2).Switch = "-uci"
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(7).SubCommandsCollection.Item(13) = CommandItemTemp7

        '==============================15 of 15 (show help file)
        With CommandItemTemp8
            ' Help sets no InputControlType. It is flagged as the help item, runs on double-click,
            ' and passes /? at SyntaxPosition 17, the last of the range 3 to 17.
            .DisplayName = "Help"
            .Switch = "/?"
            .Index = 14
            .ExecuteOnDBLClick = True
            .IsHelpItem = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .SyntaxPosition = 17
        End With
        ' With slot 14 filled, all 15 slots allocated above now hold an item.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(7).SubCommandsCollection.Item(14) = CommandItemTemp8

        Return OJO
    End Function
End Module
