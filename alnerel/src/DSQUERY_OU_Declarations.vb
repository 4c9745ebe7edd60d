''' <summary>
''' Fills the DSQUERY OU leaf of the shared command tree with fifteen option entries, mirroring the
''' group declarations but without a SAM name option. The function reaches the branch at sub-item 3
''' of sub-item 4 under the top-level entry parentIndeX_ in ADCommandsVirtualListviewTrEE_. It
''' writes the collection header, allocates a fifteen-slot array and stores each locally built
''' MyCommandItem in the slot equal to its Index. All results go into the global tree, so that path
''' must already be populated before the call.
''' </summary>
Module DSQUERY_OU_Declarations
    ''' <summary>
    ''' parentIndeX_ only picks the top-level entry. Sub-items 4 and 3 are fixed, so this branch
    ''' always sits at the same place under whichever entry is passed.
    ''' </summary>
    Public Function InitializeDSQUERYOU(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        ' 15 matches New MyCommandItem(14) below, whose upper bound 14 gives slots 0 through 14,
        ' with Help taking slot 14. Count, the array bound and the Index values have to move
        ' together if an option is added.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Count = 15
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.IsEndOfBranch = True
        ' -1 is outside the 0 to 14 slot range, so no slot starts out marked as selected.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.ParentName = "DSQUERY OU"
        ' Assigning a fresh array drops whatever items this branch held before, so a repeated call
        ' rebuilds it from scratch.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item = New MyCommandItem(14) {}

        'DSQUERY.EXE item: Search Type: OU
        'Start Node Item
        Dim ouStartNodeItem_ As New MyCommandItem
        ' No Switch is set on this combo item, so the value comes from the chosen entry.
        ' SyntaxPosition is 3 at slot 0 and one more per slot, so every item here has
        ' SyntaxPosition equal to Index plus 3; for example, Server at Index 5 gets 8.
        With ouStartNodeItem_
            .DisplayName = "Start Node"
            .Index = 0
            .InputControlType = InputControlTypeEnum.ComboBox
            Dim items_(1) As MyComboBoxItemStruct
            items_(0) = New MyComboBoxItemStruct
            With items_(0)
                .DisplayName = "Domain root"
                .Switch = "domainroot"
            End With
            items_(1) = New MyComboBoxItemStruct
            With items_(1)
                .DisplayName = "Forest root"
                .Switch = "forestroot"
            End With
            .ComboBoxItems.Item = items_
            .ComboBoxItems.Count = 2
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 3
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0) = ouStartNodeItem_

        'Output Format Item
        Dim dsqueryOuOutputFormatItem_ As New MyCommandItem
        ' Only two formats are offered, dn and rdn, so ComboBoxItems.Count is 2 to match items_
        ' with upper bound 1. The group branch adds samid as a third.
        With dsqueryOuOutputFormatItem_
            .DisplayName = "Output Format"
            .Switch = "-o"
            .Index = 1
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 4
            Dim items_(1) As MyComboBoxItemStruct
            items_(0) = New MyComboBoxItemStruct
            With items_(0)
                .DisplayName = "Distinguished Name"
                .Switch = "dn"
            End With
            items_(1) = New MyComboBoxItemStruct
            With items_(1)
                .DisplayName = "Relative Distinguished Name"
                .Switch = "rdn"
            End With
            .ComboBoxItems.Item = items_
            .ComboBoxItems.Count = 2
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(1) = dsqueryOuOutputFormatItem_

        'Search Scope Item
        Dim ouSearchScopeItem_ As New MyCommandItem
        ' The scope entries keep the order subtree, onelevel, base, the same as in the group
        ' branch.
        With ouSearchScopeItem_
            .DisplayName = "Search Scope"
            .Switch = "-scope"
            .Index = 2
            .InputControlType = InputControlTypeEnum.ComboBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 5
            Dim items_(2) As MyComboBoxItemStruct
            items_(0) = New MyComboBoxItemStruct
            With items_(0)
                .DisplayName = "Subtree"
                .Switch = "subtree"
            End With
            items_(1) = New MyComboBoxItemStruct
            With items_(1)
                .DisplayName = "One Level"
                .Switch = "onelevel"
            End With
            items_(2) = New MyComboBoxItemStruct
            With items_(2)
                .DisplayName = "Base"
                .Switch = "base"
            End With
            .ComboBoxItems.Item = items_
            .ComboBoxItems.Count = 3
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(2) = ouSearchScopeItem_

        'Name Item
        Dim dsqueryOuNameItem_ As New MyCommandItem
        With dsqueryOuNameItem_
            .DisplayName = "Name"
            .Switch = "-name"
            .Index = 3
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 6
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(3) = dsqueryOuNameItem_

        'Description Item
        Dim dsqueryOuDescriptionItem_ As New MyCommandItem
        With dsqueryOuDescriptionItem_
            .DisplayName = "Description"
            .Switch = "-desc"
            .Index = 4
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(4) = dsqueryOuDescriptionItem_

        'Server Item
        Dim dsqueryServerItem_ As New MyCommandItem
        ' With no SAM name option, Server comes straight after Description at Index 5, one lower
        ' than in the group branch. Its ExclusiveList "-d-" names the Domain switch and Domain's
        ' "-s-" names this one, so each side records the exclusion.
        With dsqueryServerItem_
            .DisplayName = "Server"
            .Switch = "-s"
            .Index = 5
            ' Server, Domain, Connect as User, Password and Quiet Mode get the values 68 to 72,
            ' the same ones the group branch gives these options even though their Index values
            ' differ by one. The numbers must stay identical in both declarations.
            .SharedValuesGroupIndex = 68
            .InputControlType = InputControlTypeEnum.TextBox
            .ExclusiveList = "-d-"
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 8
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(5) = dsqueryServerItem_

        'Domain Item
        Dim dsqueryDomainItem_ As New MyCommandItem
        With dsqueryDomainItem_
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
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(6) = dsqueryDomainItem_

        'Connect as User Item
        Dim connectAsUserItem_ As New MyCommandItem
        With connectAsUserItem_
            .DisplayName = "Connect as User"
            .Switch = "-u"
            .Index = 7
            .SharedValuesGroupIndex = 70
            ' Only this item sets a BrowseDialogType, choosing the Users kind.
            .BrowseDialogType = BrowseDialogTypeStruct.Users
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 10
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(7) = connectAsUserItem_

        'Password Item
        Dim passwordItem_ As New MyCommandItem
        With passwordItem_
            .DisplayName = "Password"
            .Switch = "-p"
            .Index = 8
            .SharedValuesGroupIndex = 71
            .InputControlType = InputControlTypeEnum.TextBox
            ' Marked as a password entry; otherwise it is set up like the other connection text
            ' boxes, with AutoQuote and the group 2 colour.
            .IsPassword = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 11
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(8) = passwordItem_

        'Quiet Mode Item
        Dim quietModeQuery_ As New MyCommandItem
        With quietModeQuery_
            .DisplayName = "Quiet Mode"
            .Switch = "-q"
            .Index = 9
            .SharedValuesGroupIndex = 72
            ' Quiet Mode is a check box with no AutoQuote. Recursion and Global Catalog below
            ' follow the same pattern but carry no SharedValuesGroupIndex.
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = 12
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(9) = quietModeQuery_

        'Recursion/Referrals Item
        Dim recursionItem_ As New MyCommandItem
        With recursionItem_
            .DisplayName = "Use Recursion/Referrals"
            .Switch = "-r"
            .Index = 10
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = 13
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(10) = recursionItem_

        'Use Global Catalog Item
        Dim useGlobalCatalogItem_ As New MyCommandItem
        With useGlobalCatalogItem_
            .DisplayName = "Use Global Catalog"
            .Switch = "-gc"
            .Index = 11
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = 14
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(11) = useGlobalCatalogItem_


        'Result Limit
        Dim dsqueryOUResultLimitItem_ As New MyCommandItem
        ' The limit is entered as text with no numeric constraint set here, and this item alone
        ' uses the group 4 colour.
        With dsqueryOUResultLimitItem_
            .DisplayName = "Result Limit"
            .Switch = "-limit"
            .Index = 12
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 15
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(12) = dsqueryOUResultLimitItem_

        'Input/Output Format Item
        Dim ioFormatItem_ As New MyCommandItem
        ' The empty Switch leaves the whole switch to the chosen entry: -uc, -uco or -uci.
        ' ForceTextValueColorToSwitchColor is set on no other item in this branch, and no
        ' AutoQuote is set.
        With ioFormatItem_
            .DisplayName = "Input/Output Format"
            .Switch = ""
            .Index = 13
            .InputControlType = InputControlTypeEnum.ComboBox
            .ForceTextValueColorToSwitchColor = True
            .PermanentBgColor = globalItemGroup_5_BackgroundColoR_
            .SyntaxPosition = 16
            Dim items_(2) As MyComboBoxItemStruct
            items_(0) = New MyComboBoxItemStruct
            With items_(0)
                .DisplayName = "UC"
                .Switch = "-uc"
            End With
            items_(1) = New MyComboBoxItemStruct
            With items_(1)
                .DisplayName = "UCO"
                .Switch = "-uco"
            End With
            items_(2) = New MyComboBoxItemStruct
            With items_(2)
                .DisplayName = "UCI"
                .Switch = "-uci"
            End With
            .ComboBoxItems.Item = items_
            .ComboBoxItems.Count = 3
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(13) = ioFormatItem_

        'Help Item
        Dim helpItem_ As New MyCommandItem
        ' Help has no input control type and is flagged to execute on double-click. It closes the
        ' branch at slot 14 with SyntaxPosition 17.
        With helpItem_
            .DisplayName = "Help"
            .Switch = "/?"
            .Index = 14
            .ExecuteOnDBLClick = True
            .IsHelpItem = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .SyntaxPosition = 17
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(14) = helpItem_

    End Function
End Module
