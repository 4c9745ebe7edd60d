''' <summary>
''' Builds the two-entry ieproxy diagnostics option list in place at child 7 of the same branch that
''' the gateway and IP functions fill at children 6 and 8. It sizes the node's item array and sets
''' the leaf flags first, then puts a display-mode combo in slot 0 and a help entry in slot 1. With
''' no adapter entry, each index and syntax position is one lower than in the gateway list.
''' </summary>
Module Diagnostics_Show_IEProxy


    '/////////////////////////////////////////////////////////////////
    '//////////////////////////////IEProxy Input items////////////////////////
    '/////////////////////////////////////////////////////////////////
    'syntax netsh diagnostics show ieproxy [/v= property]
    Function InitializeNetshDiagnosticsShowIEProxyData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        Dim SubItemCounT_ As Integer
        '##############################################################################
        '################################## SUB COMMANDS INITIALIZATION NETSH DIAGNOSTICS SHOW IEPROXY###########
        '##############################################################################
        SubItemCounT_ = 2
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(7).SubCommandsCollection.Count = SubItemCounT_
        ' ReDim without Preserve replaces any items already held at child 7.
        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(7).SubCommandsCollection.Item(SubItemCounT_ - 1)
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(7).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(7).SubCommandsCollection.IsEndOfBranch = True
        ' -1 lies outside slots 0 and 1, so no entry starts out selected.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(7).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(7).SubCommandsCollection.ParentName = "Netsh Diagnostics Show IEProxy"


        Dim CommandItem1 As New MyCommandItem
        With CommandItem1
            .Index = 0
            .DisplayName = "Display"
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Each of the two combo entries pairs a label with the switch /v or /p, the same pair
            ' used by the gateway and IP lists.
            .ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
            .ComboBoxItems.Count = 2
            .ComboBoxItems.Item(0).DisplayName = "Show All (Verbose Mode)"
            .ComboBoxItems.Item(0).Switch = "/v"
            .ComboBoxItems.Item(1).DisplayName = "Only Fields with Values (Property Mode)"
            .ComboBoxItems.Item(1).Switch = "/p"
            ' Position 5 is this list's first option position, since no adapter entry comes before
            ' it.
            .SyntaxPosition = 5
        End With

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0) = CommandItem1

        ' Help takes the last slot, index 1, and carries /? with ExecuteOnDBLClick on; it sets no
        ' input control type.
        Dim CommandItem_help As New MyCommandItem
        With CommandItem_help
            .Index = 1
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 6
        End With

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(7).SubCommandsCollection.Item(1) = CommandItem_help

    End Function

    '/////////////////////////////////////////////////////////////////
    '//////////////////////////////IEProxy Input Items ENDS ////////////////////////
    '/////////////////////////////////////////////////////////////////


End Module
