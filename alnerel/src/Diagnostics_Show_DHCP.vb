''' <summary>
''' Builds the three-entry argument list for the DHCP target, slot 4 under Item(4).Item(4) of tree
''' entry parentIndeX_, and replaces whatever that list held. After the list is sized and its flags
''' are set, slot 0 gets a quoted adapter name with the NicName browse dialog, slot 1 a /v or /p
''' display-mode combo, and slot 2 help, at SyntaxPosition 5, 6 and 7. The list differs from the DNS
''' one only in its slot and ParentName.
''' </summary>
Module Diagnostics_Show_DHCP

    '/////////////////////////////////////////////////////////////////
    '//////////////////////////////DHCP Input items////////////////////////
    '/////////////////////////////////////////////////////////////////
    'syntax netsh diagnostics show dhcp [[adapter=]Adapter] [/v= property]


    Function InitializeNetshDiagnosticsShowDHCPData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        Dim SubItemCounT_ As Integer
        '##############################################################################
        '################################## SUB COMMANDS INITIALIZATION NETSH DIAGNOSTICS SHOW DHCP###########
        '##############################################################################
        SubItemCounT_ = 3
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Count = SubItemCounT_
        ' Upper bound SubItemCounT_ - 1 = 2 yields slots 0 to 2, the three entries filled below;
        ' because there is no Preserve, older entries are lost.
        ReDim NetCommandsVirtualListviewTrEE_. _
        Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(SubItemCounT_ - 1)
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        ' No entry receives a SubCommandsCollection, so nothing opens below this list.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.IsEndOfBranch = True
        ' No entry starts selected; -1 falls outside 0 to 2.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.ParentName = "Netsh Diagnostics Show DHCP"

        Dim CommandItem As New MyCommandItem
        With CommandItem
            .Index = 0
            .DisplayName = "Adapter"
            .InputControlType = InputControlTypeEnum.TextBox
            ' NicName gives this text box the adapter browse dialog; the client list's first entry
            ' has no such setting.
            .BrowseDialogType = BrowseDialogTypeStruct.NicName
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 5
        End With
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0) = CommandItem

        Dim CommandItem1 As New MyCommandItem
        With CommandItem1
            .Index = 1
            .DisplayName = "Display"
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Two option slots (upper bound 1) for Count 2; each option pairs a DisplayName with a
            ' Switch, /v or /p.
            .ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
            .ComboBoxItems.Count = 2
            .ComboBoxItems.Item(0).DisplayName = "Show All (Verbose Mode)"
            .ComboBoxItems.Item(0).Switch = "/v"
            .ComboBoxItems.Item(1).DisplayName = "Only Fields with Values (Property Mode)"
            .ComboBoxItems.Item(1).Switch = "/p"

            .SyntaxPosition = 6
        End With

        NetCommandsVirtualListviewTrEE_. _
        Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1) = CommandItem1

        Dim CommandItem_help As New MyCommandItem
        With CommandItem_help
            ' Index 2 must equal the slot written below, the last of the three.
            .Index = 2
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 7
        End With

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2) = CommandItem_help

    End Function

    '/////////////////////////////////////////////////////////////////
    '//////////////////////////////DHCP Input Items ENDS////////////////////////
    '/////////////////////////////////////////////////////////////////

End Module
