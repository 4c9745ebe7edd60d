''' <summary>
''' Fills one leaf branch of the shared command tree with the sixteen option entries for a DSQUERY
''' group search. The single function walks from the global ADCommandsVirtualListviewTrEE_ through
''' the entry at parentIndeX_, then its sub-item 4, then that entry's sub-item 2. There it sets up
''' the branch's collection header and allocates its item array. It then builds each MyCommandItem
''' in a local With block and stores it in the slot matching its Index. The module keeps no state of
''' its own; everything lands in the global tree. The DSQUERY OU declarations fill the neighbouring
''' sub-item 3 the same way.
''' </summary>
Module DSQUERY_Group_Declarations
    ''' <summary>
    ''' Every statement indexes straight into the tree, and this method does not create the path. So
    ''' parentIndeX_ must name an existing top-level entry whose sub-item 4 already holds at least
    ''' three sub-items before the call.
    ''' </summary>
    Public Function InitializeDSQUERYGroup(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        ' Count is 16 to match the array allocated below. New MyCommandItem(15) has upper bound
        ' 15, giving slots 0 through 15, and each of the sixteen items that follow fills one of
        ' them. Adding or removing an option means changing Count, the array bound and every later
        ' Index and slot number together.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.Count = 16
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.IsEndOfBranch = True
        ' -1 lies outside the slot range 0 to 15, so no item starts out marked as selected.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.ParentName = "DSQUERY Group"
        ' A fresh array replaces the old one, so calling this again discards any items this branch
        ' held before.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.Item = New MyCommandItem(15) {}


        'DSQUERY.EXE item: Search Type: Group
        'Start Node Item
        Dim groupStartNodeItem_ As New MyCommandItem
        ' Unlike the other combo items, this one sets no Switch, so the chosen entry's own value
        ' (domainroot or forestroot) is all it carries. SyntaxPosition starts at 3 here and rises
        ' by one per slot, so each item's position is its Index plus 3, ending at 18 for Help.
        With groupStartNodeItem_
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
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0) = groupStartNodeItem_

        'Output Format Item
        Dim dsqueryGroupOutputFormatItem_ As New MyCommandItem
        ' Offers three name formats. The OU branch keeps only dn and rdn, so samid appears in this
        ' list alone.
        With dsqueryGroupOutputFormatItem_
            .DisplayName = "Output Format"
            .Switch = "-o"
            .Index = 1
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 4
            Dim items_(2) As MyComboBoxItemStruct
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
            items_(2) = New MyComboBoxItemStruct
            With items_(2)
                .DisplayName = "SAM Account Name"
                .Switch = "samid"
            End With
            .ComboBoxItems.Item = items_
            .ComboBoxItems.Count = 3
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1) = dsqueryGroupOutputFormatItem_

        'Search Scope Item
        Dim ouSearchScopeItem_ As New MyCommandItem
        ' The same three scope values appear in the OU branch in the same order, so combo
        ' positions 0 to 2 mean the same value in both branches.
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
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2) = ouSearchScopeItem_

        'Name Item
        Dim dsqueryGroupNameItem_ As New MyCommandItem
        ' Name and Description are free-text boxes with AutoQuote on, whereas the check-box items
        ' further down set no AutoQuote.
        With dsqueryGroupNameItem_
            .DisplayName = "Name"
            .Switch = "-name"
            .Index = 3
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 6
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.Item(3) = dsqueryGroupNameItem_

        'Description Item
        Dim dsqueryGroupDescriptionItem_ As New MyCommandItem
        With dsqueryGroupDescriptionItem_
            .DisplayName = "Description"
            .Switch = "-desc"
            .Index = 4
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.Item(4) = dsqueryGroupDescriptionItem_

        'SAMAccount Name Item
        Dim dsqueryGroupSAMAccountItem_ As New MyCommandItem
        ' The SAM name box exists only in the group branch. It is why this branch holds sixteen
        ' items against fifteen for OUs, and why every later Index and SyntaxPosition here is one
        ' higher than its OU counterpart.
        With dsqueryGroupSAMAccountItem_
            .DisplayName = "SAM Name"
            .Switch = "-samid"
            .Index = 5
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 8
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5) = dsqueryGroupSAMAccountItem_

        'Server Item
        Dim dsqueryServerItem_ As New MyCommandItem
        ' Server and Domain each list the other's switch in ExclusiveList, wrapped in dashes as
        ' "-d-" and "-s-", so the pair is marked as exclusive from both sides. Renaming either
        ' switch means updating the other's list too. From here the connection items switch to the
        ' group 2 background colour.
        With dsqueryServerItem_
            .DisplayName = "Server"
            .Switch = "-s"
            .Index = 6
            ' SharedValuesGroupIndex 68 to 72 runs across Server, Domain, Connect as User,
            ' Password and Quiet Mode. The OU branch assigns the same numbers to the same options,
            ' so any change has to be made in both declarations together.
            .SharedValuesGroupIndex = 68
            .InputControlType = InputControlTypeEnum.TextBox
            .ExclusiveList = "-d-"
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 9
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6) = dsqueryServerItem_

        'Domain Item
        Dim dsqueryDomainItem_ As New MyCommandItem
        With dsqueryDomainItem_
            .DisplayName = "Domain"
            .Switch = "-d"
            .Index = 7
            .SharedValuesGroupIndex = 69
            .InputControlType = InputControlTypeEnum.TextBox
            .ExclusiveList = "-s-"
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 10
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7) = dsqueryDomainItem_

        'Connect as User Item
        Dim connectAsUserItem_ As New MyCommandItem
        With connectAsUserItem_
            .DisplayName = "Connect as User"
            .Switch = "-u"
            .Index = 8
            .SharedValuesGroupIndex = 70
            ' Picks the Users kind of browse dialog for this text box; no other item in this
            ' branch sets a BrowseDialogType.
            .BrowseDialogType = BrowseDialogTypeStruct.Users
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 11
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8) = connectAsUserItem_

        'Password Item
        Dim passwordItem_ As New MyCommandItem
        With passwordItem_
            .DisplayName = "Password"
            .Switch = "-p"
            .Index = 9
            .SharedValuesGroupIndex = 71
            .InputControlType = InputControlTypeEnum.TextBox
            ' IsPassword makes this the only password entry in the branch; it still keeps
            ' AutoQuote like the other text boxes.
            .IsPassword = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 12
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9) = passwordItem_

        'Quiet Mode Item
        Dim quietModeQuery_ As New MyCommandItem
        With quietModeQuery_
            .DisplayName = "Quiet Mode"
            .Switch = "-q"
            .Index = 10
            .SharedValuesGroupIndex = 72
            ' The three check boxes from here set no AutoQuote and use the group 3 colour. Of the
            ' three, only Quiet Mode carries a SharedValuesGroupIndex.
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = 13
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.Item(10) = quietModeQuery_

        'Recursion/Referrals Item
        Dim recursionItem_ As New MyCommandItem
        With recursionItem_
            .DisplayName = "Use Recursion/Referrals"
            .Switch = "-r"
            .Index = 11
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = 14
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.Item(11) = recursionItem_

        'Use Global Catalog Item
        Dim useGlobalCatalogItem_ As New MyCommandItem
        With useGlobalCatalogItem_
            .DisplayName = "Use Global Catalog"
            .Switch = "-gc"
            .Index = 12
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = 15
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.Item(12) = useGlobalCatalogItem_


        'Result Limit
        Dim dsqueryGroupResultLimitItem_ As New MyCommandItem
        ' Entered as free text, so nothing here restricts the limit to a number; this is the only
        ' item using the group 4 colour.
        With dsqueryGroupResultLimitItem_
            .DisplayName = "Result Limit"
            .Switch = "-limit"
            .Index = 13
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 16
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.Item(13) = dsqueryGroupResultLimitItem_

        'Input/Output Format Item
        Dim ioFormatItem_ As New MyCommandItem
        ' The item's own Switch is empty, and the switch text lives in each combo entry (-uc,
        ' -uco, -uci), so the chosen entry supplies the whole switch.
        ' ForceTextValueColorToSwitchColor is set only on this item, and it sets no AutoQuote.
        With ioFormatItem_
            .DisplayName = "Input/Output Format"
            .Switch = ""
            .Index = 14
            .InputControlType = InputControlTypeEnum.ComboBox
            .ForceTextValueColorToSwitchColor = True
            .PermanentBgColor = globalItemGroup_5_BackgroundColoR_
            .SyntaxPosition = 17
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
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.Item(14) = ioFormatItem_

        'Help Item
        Dim helpItem_ As New MyCommandItem
        ' Help sets no InputControlType and is flagged to execute on double-click. It uses the
        ' separate help colour and sits last, at slot 15 with SyntaxPosition 18.
        With helpItem_
            .DisplayName = "Help"
            .Switch = "/?"
            .Index = 15
            .ExecuteOnDBLClick = True
            .IsHelpItem = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .SyntaxPosition = 18
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.Item(15) = helpItem_

    End Function
End Module
