''' <summary>
''' Builds the option list for the DSQUERY computer command in the shared command tree, writing into
''' the sub-collection at slot 0 beneath slot 4 of the given parent node. It sets the collection's
''' count, flags and parent name, allocates nineteen items, then fills each in turn with a display
''' name, switch, control type, colour group and syntax position. Several items are combo boxes
''' whose choices each carry their own switch text, built by resizing ComboBoxItems and setting its
''' Count to match. The connection options share group numbers 68 to 72 with the DSMOVE
''' declarations, so the same settings line up across commands.
''' </summary>
Module DSQUERY_Computer_Declarations


    '#######################################################################################################################################################
    '##################################################InitializeDSQUERYComputer########################################################################################
    '#######################################################################################################################################################
    Public Function InitializeDSQUERYComputer(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        ' The path needs an entry at 4 in the parent's SubCommandsCollection, and that entry's own
        ' SubCommandsCollection must already have an entry at 0. This function fills that inner
        ' level but creates neither outer one. The Count of 19 must agree with the array allocated
        ' below.
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Count = 19
        ' These two flags take the same values as in the DSMOVE list: false for selected-item-only
        ' extraction and true for end of branch.
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.IsEndOfBranch = True
        ' -1 leaves no option selected when the list is first shown.
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        ' Unlike the single word DSMOVE, this parent name includes the object type after the
        ' command.
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.ParentName = "DSQUERY computer"
        ' Upper bound 18 gives nineteen slots, 0 to 18, one for each Index value set below.
        ' Assigning a new array here replaces whatever item array the collection held before.
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item = New MyCommandItem(18) {}


        'with <<start node>>
        With ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0)
            ' Start Node sets no Switch. Its only switch text comes from the chosen combo entry,
            ' either domainroot or forestroot.
            .DisplayName = "Start Node"
            .Index = 0
            .InputControlType = InputControlTypeEnum.ComboBox
            ' ReDim 1 gives two slots, 0 and 1, matching the Count of 2. Here the resize comes
            ' before the colour and position fields, while later combo items resize after them.
            ' The fields are independent, so the order does not change the result.
            ReDim .ComboBoxItems.Item(1)
            .ComboBoxItems.Count = 2
            .ComboBoxItems.Item(0).DisplayName = "Domain root"
            .ComboBoxItems.Item(0).Switch = "domainroot"
            .ComboBoxItems.Item(1).DisplayName = "Forest root"
            .ComboBoxItems.Item(1).Switch = "forestroot"
            ' AutoQuote is set on this combo box as well, as it is on Output Format and Search
            ' Scope.
            .AutoQuote = True
            .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 3
        End With

        'with <<output format>>
        With ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1)
            .DisplayName = "Output Format"
            ' Output Format pairs the -o switch with one of three values: dn, rdn or samid.
            .Switch = "-o"
            .Index = 1
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = True
            .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 4
            ' Upper bound 2 gives three slots, matching the Count of 3 and the three choices
            ' filled in after it.
            ReDim .ComboBoxItems.Item(2)
            .ComboBoxItems.Count = 3
            .ComboBoxItems.Item(0).DisplayName = "Distinguished Name"
            .ComboBoxItems.Item(0).Switch = "dn"
            .ComboBoxItems.Item(1).DisplayName = "Relative Distinguished Name"
            .ComboBoxItems.Item(1).Switch = "rdn"
            .ComboBoxItems.Item(2).DisplayName = "SAM Account Name"
            .ComboBoxItems.Item(2).Switch = "samid"
        End With

        'with <<search scope>>
        With ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2)
            .DisplayName = "Search Scope"
            ' Search Scope offers subtree, onelevel and base in that order, so combo entry 0 is
            ' subtree.
            .Switch = "-scope"
            .Index = 2
            .InputControlType = InputControlTypeEnum.ComboBox
            .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 5
            ReDim .ComboBoxItems.Item(2)
            .ComboBoxItems.Count = 3
            .ComboBoxItems.Item(0).DisplayName = "Subtree"
            .ComboBoxItems.Item(0).Switch = "subtree"
            .ComboBoxItems.Item(1).DisplayName = "One Level"
            .ComboBoxItems.Item(1).Switch = "onelevel"
            .ComboBoxItems.Item(2).DisplayName = "Base"
            .ComboBoxItems.Item(2).Switch = "base"
        End With

        'with <<computer name>>
        With ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3)
            .DisplayName = "Computer Name"
            ' Name, description and SAM name are plain text boxes in colour group 1 with AutoQuote
            ' set, like most text entries in this list.
            .Switch = "-name"
            .Index = 3
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 6
        End With


        'with <<description>>
        With ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4)
            .DisplayName = "Description"
            .Switch = "-desc"
            .Index = 4
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With

        'with <<sam name>>
        With ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5)
            .DisplayName = "SAM Name"
            .Switch = "-samid"
            .Index = 5
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 8
        End With

        'with <<inactive (number of weeks)>>
        With ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(6)
            ' Inactive takes a number of weeks and Stale Password takes a number of days. Both are
            ' typed into text boxes, and nothing here limits the input to digits.
            .DisplayName = "Inactive (Number of Weeks)"
            .Switch = "-inactive"
            .Index = 6
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 9
        End With

        'with<<stale password (number of days)>>
        With ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(7)
            .DisplayName = "Stale Password (Number of Days)"
            .Switch = "-stalepwd"
            .Index = 7
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 10
        End With

        'with <<disabled>>
        With ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(8)
            ' Disabled is the only checkbox in colour group 1; the other three checkboxes are in
            ' group 3. Like them, it sets no AutoQuote.
            .DisplayName = "Disabled"
            .Switch = "-disabled"
            .Index = 8
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 11
        End With

        'with <<server>>
        With ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(9)
            .DisplayName = "Server"
            .Switch = "-s"
            .Index = 9
            ' Group numbers 68 to 72 here match the ones on the DSMOVE server, domain, user,
            ' password and quiet items.
            .SharedValuesGroupIndex = 68
            .InputControlType = InputControlTypeEnum.TextBox
            ' In their exclusive lists, Server names -d and Domain names -s, so each points at the
            ' other's switch.
            .ExclusiveList = "-d-"
            .PermanentBgColor = Declarations.globalItemGroup_2_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 12
        End With

        'with <<domain name>>
        With ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(10)
            .DisplayName = "Domain"
            .Switch = "-d"
            .Index = 10
            .SharedValuesGroupIndex = 69
            .InputControlType = InputControlTypeEnum.TextBox
            .ExclusiveList = "-s-"
            .PermanentBgColor = Declarations.globalItemGroup_2_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 13
        End With

        'with <<connect as user>>
        With ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(11)
            .DisplayName = "Connect as User"
            .Switch = "-u"
            .Index = 11
            .SharedValuesGroupIndex = 70
            ' Connect as User is the only item in this list that sets a browse dialog, and it is
            ' of the Users type.
            .BrowseDialogType = Declarations.BrowseDialogTypeStruct.Users
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = Declarations.globalItemGroup_2_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 14
        End With

        'with <<password>>
        With ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(12)
            .DisplayName = "Password"
            .Switch = "-p"
            .Index = 12
            .SharedValuesGroupIndex = 71
            .InputControlType = InputControlTypeEnum.TextBox
            ' IsPassword is set only on this item.
            .IsPassword = True
            .PermanentBgColor = Declarations.globalItemGroup_2_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 15
        End With

        'with <<quiet mode>>
        With ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(13)
            .DisplayName = "Quiet Mode"
            .Switch = "-q"
            .Index = 13
            .SharedValuesGroupIndex = 72
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = Declarations.globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = 16
        End With

        'with <<use recursion/referrals>>
        With ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(14)
            .DisplayName = "Use Recursion/Referrals"
            ' Recursion and Global Catalog carry no shared group index, unlike Quiet Mode just
            ' above them.
            .Switch = "-r"
            .Index = 14
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = Declarations.globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = 17
        End With

        'with <<use global catalog>>
        With ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(15)
            .DisplayName = "Use Global Catalog"
            .Switch = "-gc"
            .Index = 15
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = Declarations.globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = 18
        End With

        'with <<result limit>>
        With ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(16)
            .DisplayName = "Result Limit"
            .Switch = "-limit"
            .Index = 16
            .InputControlType = InputControlTypeEnum.TextBox
            ' Result Limit is the only item in colour group 4.
            .PermanentBgColor = Declarations.globalItemGroup_4_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 19
        End With

        'with <<input/output format>>
        With ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(17)
            .DisplayName = "Input/Output Format"
            ' The switch is empty because each combo entry supplies its own: -uc, -uco or -uci.
            ' This item is in colour group 5, while the DSMOVE version of the same item uses group
            ' 3.
            .Switch = ""
            .Index = 17
            .InputControlType = InputControlTypeEnum.ComboBox
            .ForceTextValueColorToSwitchColor = True
            .PermanentBgColor = Declarations.globalItemGroup_5_BackgroundColoR_
            .SyntaxPosition = 20
            ' ReDim 2 with a Count of 3 holds the three format choices.
            ReDim .ComboBoxItems.Item(2)
            .ComboBoxItems.Count = 3
            .ComboBoxItems.Item(0).DisplayName = "UC"
            .ComboBoxItems.Item(0).Switch = "-uc"
            .ComboBoxItems.Item(1).DisplayName = "UCO"
            .ComboBoxItems.Item(1).Switch = "-uco"
            .ComboBoxItems.Item(2).DisplayName = "UCI"
            .ComboBoxItems.Item(2).Switch = "-uci"
        End With

        'with <<help item>>
        With ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(18)
            .DisplayName = "Help"
            ' Help takes /?, runs on double-click and uses the help colour. Its syntax position of
            ' 21 ends the run that starts at 3, one step per item across all nineteen.
            .Switch = "/?"
            .Index = 18
            .ExecuteOnDBLClick = True
            .IsHelpItem = True
            .PermanentBgColor = Declarations.globalHelpItemBackgroundColoR_
            .SyntaxPosition = 21
        End With


    End Function


End Module
