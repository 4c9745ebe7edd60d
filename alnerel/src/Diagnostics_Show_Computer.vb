''' <summary>
''' Builds the two-entry argument list for the computer target, slot 3 under Item(4).Item(4) of tree
''' entry parentIndeX_, and replaces whatever that list held. After the list's flags are set, slot 0
''' gets a display-mode combo offering /v and /p and slot 1 gets a help item. With no adapter or
''' client entry, display sits at SyntaxPosition 5 and help at 6, one lower than in the client, DHCP
''' and DNS lists.
''' </summary>
Module Diagnostics_Show_Computer


    '/////////////////////////////////////////////////////////////////
    '//////////////////////////////Computer Input items////////////////////////
    '/////////////////////////////////////////////////////////////////
    ' syntax netsh diagnostics show computer [[l=]Location] [/v= property]

    Function InitializeNetshDiagnosticsShowComputerData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        Dim SubItemCounT_ As Integer
        '##############################################################################
        '################################## SUB COMMANDS INITIALIZATION NETSH DIAGNOSTICS SHOW COMPUTER###########
        '##############################################################################
        SubItemCounT_ = 2
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Count = SubItemCounT_
        ' With SubItemCounT_ at 2 this gives upper bound 1, slots 0 and 1, so the array matches
        ' Count; earlier contents of the list are discarded.
        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(SubItemCounT_ - 1)
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        ' Neither entry gets a sub-list, so this list ends its branch.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.IsEndOfBranch = True
        ' -1 selects nothing, as it is outside slots 0 and 1.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.ParentName = "Netsh Diagnostics Show Computer"


        Dim CommandItem1 As New MyCommandItem
        With CommandItem1
            ' Index 0 must match the slot this entry is written to below.
            .Index = 0
            .DisplayName = "Display"
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Two option slots, upper bound 1, to match Count 2; each option pairs a DisplayName
            ' with its Switch.
            .ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
            .ComboBoxItems.Count = 2
            .ComboBoxItems.Item(0).DisplayName = "Show All (Verbose Mode)"
            .ComboBoxItems.Item(0).Switch = "/v"
            .ComboBoxItems.Item(1).DisplayName = "Only Fields with Values (Property Mode)"
            .ComboBoxItems.Item(1).Switch = "/p"
            .SyntaxPosition = 5
        End With

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0) = CommandItem1

        Dim CommandItem_help As New MyCommandItem
        With CommandItem_help
            ' Help carries the help background colour rather than the group colour used by the
            ' display entry.
            .Index = 1
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 6
        End With

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(1) = CommandItem_help

    End Function

    '/////////////////////////////////////////////////////////////////
    '//////////////////////////////Computer Input Items ENDS ////////////////////////
    '/////////////////////////////////////////////////////////////////




End Module
