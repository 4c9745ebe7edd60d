''' <summary>
''' Fills one node of the shared global command tree, ADCommandsVirtualListviewTrEE_, with twelve
''' option items that mirror the switches of the Windows dsquery partition command. The node is
''' reached from the caller's root entry through child 4 and then child 8 of that child, so those
''' entries must already exist before the call. The node's collection header is set first, then its
''' item array is allocated. Each option is built in its own local MyCommandItem and stored at the
''' array slot equal to its Index.
''' </summary>
Module DSQUERY_Partition_Declarations
    ' This method does the initialization of all dsquery's partitions subcommands...
    Public Function InitializeDSQUERYPartition(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        Dim OJO As New MyCommandItemCollection
        ' There is one local per option. Each is filled inside its own With block and then copied
        ' into the node's item array.
        Dim CommandItemTemp1, CommandItemTemp2, CommandItemTemp3, CommandItemTemp4, _
            CommandItemTemp5, CommandItemTemp6, CommandItemTemp7, CommandItemTemp8, _
            CommandItemTemp9, CommandItemTemp10, CommandItemTemp11, CommandItemTemp12 As MyCommandItem

        ' Count is 12 to match the array allocated below, whose upper bound is 11 (slots 0 to 11).
        ' If one of these values changes, the other must change with it.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item( _
        4).SubCommandsCollection.Item(8).SubCommandsCollection.Count = 12

        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item( _
        4).SubCommandsCollection.Item(8).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False

        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item( _
        4).SubCommandsCollection.Item(8).SubCommandsCollection.IsEndOfBranch = True

        ' The node starts with no selected row. The value is -1 because 0 would already point at
        ' the Output Format item.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item( _
        4).SubCommandsCollection.Item(8).SubCommandsCollection.CurrentlySelectedItemIndex = -1

        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item( _
        4).SubCommandsCollection.Item(8).SubCommandsCollection.ParentName = "DSQUERY Partition"

        ' In VB, New MyCommandItem(11) {} gives upper bound 11, so 12 slots, and replaces whatever
        ' array the node held before. Slots 0 through 11 are each assigned below.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item( _
        4).SubCommandsCollection.Item(8).SubCommandsCollection.Item = New MyCommandItem(11) {}

        '==============================1 of 12
        With CommandItemTemp1
            .DisplayName = "Output Format"
            .Switch = "-o"
            .Index = 0
            .InputControlType = InputControlTypeEnum.TextAndComboBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 3

            ' Upper bound 1 gives the two entries that Count = 2 declares. Each entry pairs a
            ' readable DisplayName with the dn or rdn value that follows -o on the dsquery command
            ' line.
            .ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
            .ComboBoxItems.Count = 2

            '-o in (dn, rdn)
            .ComboBoxItems.Item(0).DisplayName = "Distinguished Name"
            .ComboBoxItems.Item(0).Switch = "dn"

            .ComboBoxItems.Item(1).DisplayName = "Relative Distinguished Name"
            .ComboBoxItems.Item(1).Switch = "rdn"
        End With
        ' The filled item goes into slot 0, the same number as its Index.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(8).SubCommandsCollection.Item(0) = CommandItemTemp1
        '==============================2 of 12
        With CommandItemTemp2
            ' -part takes a free-text filter, so it is a plain text box with AutoQuote on, like
            ' the other text options.
            .DisplayName = "Partition Filter"
            .Switch = "-part"
            .Index = 1
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 4
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(8).SubCommandsCollection.Item(1) = CommandItemTemp2
        '==============================3 of 12
        With CommandItemTemp3
            .DisplayName = "Description"
            .Switch = "-desc"
            .Index = 2
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 5
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(8).SubCommandsCollection.Item(2) = CommandItemTemp3
        '==============================4 of 12
        With CommandItemTemp4
            ' Server and Domain point at each other through ExclusiveList, with the other switch
            ' written between dashes (-d- here, -s- on Domain). Edit the two items together.
            .DisplayName = "Server"
            .Switch = "-s"
            .Index = 3
            .SharedValuesGroupIndex = 68
            .InputControlType = InputControlTypeEnum.TextBox
            .ExclusiveList = "-d-"
            ' Server, Domain, user and password all use the group 2 colour. This sets the
            ' connection options apart from the group 1 query options above.
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 6
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(8).SubCommandsCollection.Item(3) = CommandItemTemp4
        '==============================5 of 12
        With CommandItemTemp5
            .DisplayName = "Domain"
            .Switch = "-d"
            .Index = 4
            .SharedValuesGroupIndex = 69
            .InputControlType = InputControlTypeEnum.TextBox
            .ExclusiveList = "-s-"
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 7

        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4) = CommandItemTemp5
        '==============================6 of 12
        With CommandItemTemp6
            .DisplayName = "Connect as User"
            .Switch = "-u"
            .Index = 5
            .SharedValuesGroupIndex = 70
            ' Users is chosen as the browse dialog kind for this text field.
            .BrowseDialogType = BrowseDialogTypeStruct.Users
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 8
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5) = CommandItemTemp6
        '==============================7 of 12
        With CommandItemTemp7
            .DisplayName = "Password"
            .Switch = "-p"
            .Index = 6
            .SharedValuesGroupIndex = 71
            .InputControlType = InputControlTypeEnum.TextBox
            ' IsPassword marks this text as a password. The item otherwise matches the other
            ' connection fields, with AutoQuote on.
            .IsPassword = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 9
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6) = CommandItemTemp7
        '==============================8 of 12
        With CommandItemTemp8
            .DisplayName = "Quiet Mode"
            .Switch = "-q"
            .Index = 7
            .SharedValuesGroupIndex = 72
            ' Quiet Mode and recursion are check boxes in the group 3 colour with no AutoQuote,
            ' matching dsquery's -q and -r flags, which take no value.
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = 10
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(8).SubCommandsCollection.Item(7) = CommandItemTemp8
        '==============================9 of 12
        With CommandItemTemp9
            .DisplayName = "Use Recursion/Referrals"
            .Switch = "-r"
            .Index = 8
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = 11
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8) = CommandItemTemp9
        '==============================10 of 12
        With CommandItemTemp10
            ' Result Limit is the only item in the group 4 colour.
            .DisplayName = "Result Limit"
            .Switch = "-limit"
            .Index = 9
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 12
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(8).SubCommandsCollection.Item(9) = CommandItemTemp10
        '==============================11 of 12
        With CommandItemTemp11
            .DisplayName = "Input/Output Format"
            ' Switch is empty because the switch text comes from the chosen combo entry (-uc, -uco
            ' or -uci). ForceTextValueColorToSwitchColor is set on this item because its value is
            ' itself a switch.
            .Switch = ""
            .Index = 10
            .InputControlType = InputControlTypeEnum.TextAndComboBox
            .ForceTextValueColorToSwitchColor = True
            .PermanentBgColor = globalItemGroup_5_BackgroundColoR_
            .SyntaxPosition = 13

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
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(8).SubCommandsCollection.Item(10) = CommandItemTemp11
        '==============================12 of 12 (show help file)
        With CommandItemTemp12
            ' Help sets no InputControlType. It is flagged as the help item, runs on double-click,
            ' and passes /? at the last SyntaxPosition, 14.
            .DisplayName = "Help"
            .Switch = "/?"
            .Index = 11
            .ExecuteOnDBLClick = True
            .IsHelpItem = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .SyntaxPosition = 14
        End With
        ' With slot 11 filled, all 12 slots allocated above now hold an item.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(8).SubCommandsCollection.Item(11) = CommandItemTemp12

        Return OJO
    End Function
End Module
