''' <summary>
''' Fills one leaf node of the shared command tree NetCommandsVirtualListviewTrEE_ in place. The
''' node is reached from the entry at parentIndeX_ by following sub-collection slots 2, 2, 1 and 2.
''' The function sets the node's flags and parent label, then replaces its item array with three
''' entries: target server, name and help. Each collection along that path must already exist before
''' the call, because every step indexes into it directly.
''' </summary>
Module NETSH_DHCP_Server_Server_Delete_MScope

    Public Function InitializeNetshDHCPServerServerDeleteMScopeData _
    (ByVal parentIndeX_ As Integer) As MyCommandItemCollection


        ' A Count of 3 matches the array created below, whose upper bound of 2 gives slots 0 to 2.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.Count = 3
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.IsEndOfBranch = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.ParentName = "Netsh DHCP Server Delete MScope"
        ' Assigning a new array discards whatever items the node held, so each call lays the three
        ' entries down afresh.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.Item = _
        New MyCommandItem(2) {}


        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0)
            .Index = 0
            .DisplayName = "Target server"
            .InputControlType = InputControlTypeEnum.TextBox
            ' Group 9 is the same value given to the target server entry of the dnscredentials
            ' delete form, so both entries fall in one shared group.
            .SharedValuesGroupIndex = 9
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 4
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1)
            .Index = 1
            .DisplayName = "Name"
            .AutoQuote = True
            ' Only the name is marked required; the target server entry above may be left empty.
            .IsRequired = True
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Positions across the three entries run 4, 7 and 8.
            .SyntaxPosition = 7
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2)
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
