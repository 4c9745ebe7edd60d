''' <summary>
''' Builds the option list for the contact query. That list sits in the shared tree
''' ADCommandsVirtualListviewTrEE_, at entry parentIndeX_, sub-command 4, sub-command 1. The code
''' sizes that collection to 15 slots, then creates one MyCommandItem per command-line option and
''' stores each in its slot. Every item gets a label, a switch or combo choices, an input control, a
''' colour group and a syntax position. InitializeDSQUERYData calls this only after it has allocated
''' the ten-slot array under sub-command 4 and filled slot 1, so this code depends on that slot
''' already existing.
''' </summary>
Module DSQUERY_Contact_Declarations

    ''' <summary>
    ''' parentIndeX_ must address a tree entry whose sub-command 4 already holds at least two
    ''' sub-commands, because every write below goes through Item(4) and then Item(1). The shown
    ''' caller discards the returned collection.
    ''' </summary>
    Public Function InitializeDSQUERYContact(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        ' dsquery contact {-o {dn | rdn} -scope {subtree | onelevel | base} -name <Name> -desc <Description> -s <Server | Domain | Forest : domainroot | forestroot> -u <UserName> -p <{Password | *}>
        '	        -q -r -gc -limit <NumberOfObjects> {UC | UCO | UCI} | /?}

        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.Count = 15
        ' This is False at this level, while the parent object-type list sets it to True.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        ' Marks this list as a leaf of the tree; the object-type list above it is marked False.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.IsEndOfBranch = True
        ' -1 lies outside the valid slot range 0 to 14, so no option starts out selected.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.CurrentlySelectedItemIndex = -1

        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.ParentName = "DSQUERY Contact"

        ' A new array replaces whatever this collection held before, so running this again
        ' discards earlier option items rather than adding to them.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.Item = New MyCommandItem(14) {}

        ' One local is reused for every option, but a fresh New precedes each block, so every slot
        ' receives its own object.
        Dim mci As MyCommandItem

        ' This option has no Switch of its own. What reaches the command line is the Switch of the
        ' chosen combo entry, "domainroot" or "forestroot".
        mci = New MyCommandItem
        mci.DisplayName = "Start Node"
        mci.Index = 0
        mci.InputControlType = InputControlTypeEnum.ComboBox
        ' An upper bound of 1 gives two entries, indices 0 and 1, which matches Count 2. Each
        ' combo list in this file keeps the same bound-plus-one pairing.
        mci.ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
        mci.ComboBoxItems.Count = 2
        mci.ComboBoxItems.Item(0).DisplayName = "Domain root"
        mci.ComboBoxItems.Item(0).Switch = "domainroot"
        mci.ComboBoxItems.Item(1).DisplayName = "Forest root"
        mci.ComboBoxItems.Item(1).Switch = "forestroot"
        mci.AutoQuote = True
        mci.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' SyntaxPosition equals Index plus 3 for every item in this file. Index 0 is position 3,
        ' and Index 14 (Help) is position 17. Position 2 is used by the object-type word set in
        ' the parent list.
        mci.SyntaxPosition = 3
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0) = mci

        mci = New MyCommandItem
        mci.DisplayName = "Output Format"
        mci.Switch = "-o"
        mci.Index = 1
        mci.InputControlType = InputControlTypeEnum.ComboBox
        mci.AutoQuote = True
        mci.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        mci.SyntaxPosition = 4
        mci.ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
        mci.ComboBoxItems.Count = 2
        mci.ComboBoxItems.Item(0).DisplayName = "Distinguished Name"
        mci.ComboBoxItems.Item(0).Switch = "dn"
        mci.ComboBoxItems.Item(1).DisplayName = "Relative Distinguished Name"
        mci.ComboBoxItems.Item(1).Switch = "rdn"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1) = mci

        mci = New MyCommandItem
        mci.DisplayName = "Search Scope"
        mci.Switch = "-scope"
        mci.Index = 2
        mci.InputControlType = InputControlTypeEnum.ComboBox
        mci.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        mci.AutoQuote = True
        mci.SyntaxPosition = 5
        ' An upper bound of 2 gives three scope entries, matching Count 3.
        mci.ComboBoxItems.Item = New MyComboBoxItemStruct(2) {}
        mci.ComboBoxItems.Count = 3
        mci.ComboBoxItems.Item(0).DisplayName = "Subtree"
        mci.ComboBoxItems.Item(0).Switch = "subtree"
        mci.ComboBoxItems.Item(1).DisplayName = "One Level"
        mci.ComboBoxItems.Item(1).Switch = "onelevel"
        mci.ComboBoxItems.Item(2).DisplayName = "Base"
        mci.ComboBoxItems.Item(2).Switch = "base"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2) = mci

        mci = New MyCommandItem
        mci.DisplayName = "Name"
        mci.Switch = "-name"
        mci.Index = 3
        ' Free-text options use a TextBox and no ComboBoxItems, so the typed value follows the
        ' switch directly.
        mci.InputControlType = InputControlTypeEnum.TextBox
        mci.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        mci.AutoQuote = True
        mci.SyntaxPosition = 6
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3) = mci

        mci = New MyCommandItem
        mci.DisplayName = "Description"
        mci.Switch = "-desc"
        mci.Index = 4
        mci.InputControlType = InputControlTypeEnum.TextBox
        mci.AutoQuote = True
        mci.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        mci.SyntaxPosition = 7
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4) = mci

        mci = New MyCommandItem
        mci.DisplayName = "Server"
        mci.Switch = "-s"
        mci.Index = 5
        ' Five consecutive items carry consecutive group numbers: Server 68, Domain 69, user 70,
        ' Password 71 and Quiet 72. The other items leave this unset.
        mci.SharedValuesGroupIndex = 68
        mci.InputControlType = InputControlTypeEnum.TextBox
        ' Server lists "-d-" here and Domain lists "-s-", so each of the two names the other's
        ' switch between dashes.
        mci.ExclusiveList = "-d-"
        ' Colour groups follow the item ranges. Group 1 covers Index 0 to 4, group 2 covers 5 to
        ' 8, group 3 covers the check boxes 9 to 11, group 4 is the limit, group 5 is the format
        ' combo, and Help uses its own colour.
        mci.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        mci.AutoQuote = True
        mci.SyntaxPosition = 8
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5) = mci

        mci = New MyCommandItem
        mci.DisplayName = "Domain"
        mci.Switch = "-d"
        mci.Index = 6
        mci.SharedValuesGroupIndex = 69
        mci.InputControlType = InputControlTypeEnum.TextBox
        mci.ExclusiveList = "-s-"
        mci.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        mci.AutoQuote = True
        mci.SyntaxPosition = 9
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.Item(6) = mci

        mci = New MyCommandItem
        mci.DisplayName = "Connect as User"
        mci.Switch = "-u"
        mci.Index = 7
        mci.SharedValuesGroupIndex = 70
        ' Only the connect-as item asks for a user browse dialog.
        mci.BrowseDialogType = BrowseDialogTypeStruct.Users
        mci.InputControlType = InputControlTypeEnum.TextBox
        mci.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        mci.AutoQuote = True
        mci.SyntaxPosition = 10
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.Item(7) = mci

        mci = New MyCommandItem
        mci.DisplayName = "Password"
        mci.Switch = "-p"
        mci.Index = 8
        mci.SharedValuesGroupIndex = 71
        mci.InputControlType = InputControlTypeEnum.TextBox
        ' Only this item sets IsPassword.
        mci.IsPassword = True
        mci.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        mci.AutoQuote = True
        mci.SyntaxPosition = 11
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.Item(8) = mci

        mci = New MyCommandItem
        mci.DisplayName = "Quiet Mode"
        mci.Switch = "-q"
        mci.Index = 9
        mci.SharedValuesGroupIndex = 72
        ' None of the check-box items set AutoQuote, unlike the text and combo items in groups 1,
        ' 2 and 4.
        mci.InputControlType = InputControlTypeEnum.CheckBox
        mci.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        mci.SyntaxPosition = 12
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.Item(9) = mci

        mci = New MyCommandItem
        mci.DisplayName = "Use Recursion/Referrals"
        mci.Switch = "-r"
        mci.Index = 10
        mci.InputControlType = InputControlTypeEnum.CheckBox
        mci.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        mci.SyntaxPosition = 13
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.Item(10) = mci

        mci = New MyCommandItem
        mci.DisplayName = "Use Global Catalog"
        mci.Switch = "-gc"
        mci.Index = 11
        mci.InputControlType = InputControlTypeEnum.CheckBox
        mci.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        mci.SyntaxPosition = 14
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.Item(11) = mci

        mci = New MyCommandItem
        mci.DisplayName = "Result Limit"
        mci.Switch = "-limit"
        mci.Index = 12
        ' The limit is entered as free text; nothing here restricts it to digits.
        mci.InputControlType = InputControlTypeEnum.TextBox
        mci.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        mci.AutoQuote = True
        mci.SyntaxPosition = 15
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.Item(12) = mci

        mci = New MyCommandItem
        mci.DisplayName = "Input/Output Format"
        ' The chosen entry's own Switch ("-uc", "-uco" or "-uci") supplies the flag. This is also
        ' the only item that sets ForceTextValueColorToSwitchColor.
        mci.Switch = "" ' This is a comboitem that requires no switch
        mci.Index = 13
        mci.InputControlType = InputControlTypeEnum.ComboBox
        mci.ForceTextValueColorToSwitchColor = True
        mci.PermanentBgColor = globalItemGroup_5_BackgroundColoR_
        mci.SyntaxPosition = 16
        ' An upper bound of 2 gives the three format entries counted below.
        mci.ComboBoxItems.Item = New MyComboBoxItemStruct(2) {}
        mci.ComboBoxItems.Count = 3
        mci.ComboBoxItems.Item(0).DisplayName = "UC"
        mci.ComboBoxItems.Item(0).Switch = "-uc"
        mci.ComboBoxItems.Item(1).DisplayName = "UCO"
        mci.ComboBoxItems.Item(1).Switch = "-uco"
        mci.ComboBoxItems.Item(2).DisplayName = "UCI"
        mci.ComboBoxItems.Item(2).Switch = "-uci"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.Item(13) = mci

        mci = New MyCommandItem
        ' Help sets no InputControlType, and it is the only item marked IsHelpItem. At position 17
        ' it is the last item in syntax order.
        mci.DisplayName = "Help"
        mci.Switch = "/?"
        mci.Index = 14
        mci.ExecuteOnDBLClick = True ' Execute it immediately and show the results.
        mci.IsHelpItem = True
        mci.PermanentBgColor = globalHelpItemBackgroundColoR_
        mci.SyntaxPosition = 17
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.Item(14) = mci


    End Function

End Module
