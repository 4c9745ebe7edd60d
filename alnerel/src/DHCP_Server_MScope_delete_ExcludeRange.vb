''' <summary>
''' Fills the five fields of the delete exclude-range leaf under Item(1) of node 6, which is a
''' sibling of the add branch, with the same layout the add builders use: server, scope, start
''' address, end address and help. It replaces the node's child array, marks the list as a branch
''' end that does not extract only the selected item, and then configures each slot through With
''' blocks. It writes into Item(1).SubCommandsCollection.Item(0) without creating it, so that node
''' and its parent array must already exist.
''' </summary>
Module DHCP_Server_MScope_delete_ExcludeRange
    Public Function InitializeNetshDHCPServerMScopeDeleteExcludeRangeData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        ' Count 5 pairs with the array allocated next, where upper bound 4 gives indices 0, 1, 2,
        ' 3 and 4; changing one without the other puts the count out of step with the slots.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Count = 5
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item = New MyCommandItem(4) {}
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        ' The leaf list is flagged as a branch end and, unlike the one-of-two level above, is not
        ' limited to data from a selected item; -1 means no item starts selected.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.IsEndOfBranch = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        ' The name reads "delete" where the add builders read "Add", which is the only way this
        ' list differs from them in its setup.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.ParentName = "Netsh DHCP Server Mscope delete ExcludeRange"
        ' The value written to .Index in each block equals the slot number in the With target.
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0)
            .Index = 0
            .DisplayName = "Target server"
            .InputControlType = InputControlTypeEnum.TextBox
            ' This group number matches the server fields of the add builders and of the delete
            ' IP-range builder.
            .SharedValuesGroupIndex = 9
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' The values 4, 6, 9, 10 and 11 leave position 8 free for the switch of the chosen
            ' delete sub-command.
            .SyntaxPosition = 4
        End With
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1)
            .Index = 1
            .DisplayName = "Target multicast scope"
            .SharedValuesGroupIndex = 75
            .InputControlType = InputControlTypeEnum.TextBox
            ' Scope, start and end are required; target server is optional here, as in every leaf
            ' builder.
            .IsRequired = True
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 6
        End With
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2)
            .Index = 2
            .DisplayName = "Start IP Address"
            .InputControlType = InputControlTypeEnum.TextBox
            .IsRequired = True
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 9
        End With
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3)
            .Index = 3
            .DisplayName = "End IP Address"
            .InputControlType = InputControlTypeEnum.TextBox
            .IsRequired = True
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 10
        End With
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4)
            .Index = 4
            .DisplayName = "Help"
            ' The help entry has a Switch and no input control, runs on double-click, is flagged
            ' with IsHelpItem, and uses the help background color.
            .Switch = "?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 11
        End With

    End Function
End Module
