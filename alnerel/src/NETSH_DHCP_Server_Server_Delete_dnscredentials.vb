''' <summary>
''' Fills in place the node of NetCommandsVirtualListviewTrEE_ reached from the entry at
''' parentIndeX_ through sub-collection slots 2, 2, 1 and 1. This shares the first three steps with
''' the MScope delete module and differs only in the last slot. The node gets its flags, parent
''' label and three entries: an optional target server, a required force-flag choice and help. The
''' whole path must be built before this runs.
''' </summary>
Module NETSH_DHCP_Server_Server_Delete_dnscredentials

    Public Function InitializeNetshDHCPServerServerDeletednscredentialsData _
    (ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Count = 3
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.IsEndOfBranch = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.ParentName = "Netsh DHCP Server Delete dnscredentials"
        ' Replacing the array drops any earlier items, so every call rebuilds the node's three
        ' entries from scratch.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item = _
        New MyCommandItem(2) {}


        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0)
            .Index = 0
            .DisplayName = "Target server"
            .InputControlType = InputControlTypeEnum.TextBox
            ' The target server shares group 9 with the matching entry in the MScope delete form.
            .SharedValuesGroupIndex = 9
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 4
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1)
            .Index = 1
            .DisplayName = "DHCP Force Flag"
            .AutoQuote = True
            .InputControlType = InputControlTypeEnum.TextAndComboBox
            ' Count is set to 2 before the array exists. The ReDim with upper bound 1 then gives
            ' exactly slots 0 and 1, matching it. Without Preserve, that ReDim drops any combo
            ' entries present before. Both values must change together if a choice is added.
            .ComboBoxItems.Count = 2
            ReDim .ComboBoxItems.Item(1)
            ' Each choice pairs a mixed-case label with a lowercase switch string.
            .ComboBoxItems.Item(0).DisplayName = "DHCPFullForce"
            .ComboBoxItems.Item(0).Switch = "dhcpfullforce"
            .ComboBoxItems.Item(1).DisplayName = "DHCPNoForce"
            .ComboBoxItems.Item(1).Switch = "dhcpnoforce"
            ' This is the only entry here marked required.
            .IsRequired = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' As in the MScope delete form, the positions are 4, 7 and 8, so this value's number
            ' falls between the target server and help.
            .SyntaxPosition = 7
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2)
            .Index = 2
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .IsHelpItem = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .SyntaxPosition = 8
        End With

    End Function


End Module
