''' <summary>
''' Builds the three entries of a netsh DHCP server setting in the shared
''' NetCommandsVirtualListviewTrEE_ tree. Each assignment and With block walks ParentIndeX_, DHCP,
''' Server, Set and DatabaseName again. The node's count, item array and flags come first. Then
''' slots 0 to 2 are filled in order: target server, the required new file name, and help.
''' </summary>
Module DHCP_Server_Server_Set_DatabaseName


    ''' <summary>
    ''' Fills the DatabaseName node under the entry at ParentIndeX_. That entry and the DHCP,
    ''' Server and Set levels beneath it must already exist. The function always returns Nothing, so
    ''' callers read the result from NetCommandsVirtualListviewTrEE_.
    ''' </summary>
    Public Function InitializeNetshDHCPServerServerSetDBNameData(ByVal ParentIndeX_ As Integer) As MyCommandItemCollection
        ' MyCommandItem(2) {} below has upper bound 2, so slots 0, 1 and 2, three items, matching
        ' this Count.
        NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DatabaseName).SubCommandsCollection.Count = 3
        ' The new array replaces any items from a previous call rather than adding to them.
        NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DatabaseName).SubCommandsCollection.Item = New MyCommandItem(2) {}
        NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DatabaseName).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DatabaseName).SubCommandsCollection.IsEndOfBranch = True
        ' -1 is outside slots 0 to 2, so nothing starts selected.
        NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DatabaseName).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DatabaseName).SubCommandsCollection.ParentName = "Netsh DHCP Server Set DatabaseName"


        ' Each slot receives a newly created item before its With block sets the fields.
        NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DatabaseName).SubCommandsCollection.Item(0) = New MyCommandItem()
        With NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DatabaseName).SubCommandsCollection.Item(0)
            .Index = 0
            .DisplayName = "Target server"
            .InputControlType = InputControlTypeEnum.TextBox
            ' Only this item is in a shared-values group, the same target-server group used by the
            ' sibling Set nodes in this document.
            .SharedValuesGroupIndex = NetcommandsShareValuesGroupNo.SVG_TARGET_SERVER
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Position 4 for the server, then 7 and 8 for the file name and help; 5 and 6 are
            ' unused in this node.
            .SyntaxPosition = 4
        End With

        NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DatabaseName).SubCommandsCollection.Item(1) = New MyCommandItem()
        With NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DatabaseName).SubCommandsCollection.Item(1)
            .Index = 1
            ' The only user value in this node: a required TextBox with no browse dialog type,
            ' unlike New Path in the DatabasePath node.
            .DisplayName = "New File Name"
            .InputControlType = InputControlTypeEnum.TextBox
            .IsRequired = True
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With

        NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DatabaseName).SubCommandsCollection.Item(2) = New MyCommandItem()
        With NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DatabaseName).SubCommandsCollection.Item(2)
            .Index = 2
            .DisplayName = "Help"
            ' Help uses the fixed "/?" switch, executes on double click and sets no
            ' InputControlType or AutoQuote.
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            ' The help background color replaces the group 1 color used by the other two items.
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 8
        End With

        Return Nothing
    End Function

End Module
