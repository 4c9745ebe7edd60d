''' <summary>
''' Builds the three entries of a netsh DHCP server setting inside NetCommandsVirtualListviewTrEE_.
''' Each assignment and With block follows ParentIndeX_, DHCP, Server, Set and DatabasePath again.
''' The count, item array and node flags are written before the three slots are filled. Those slots
''' hold the target server, the required new path with a folder browser, and help.
''' </summary>
Module DHCP_Server_Server_Set_DatabasePath


    ''' <summary>
    ''' Fills the DatabasePath node under the entry at ParentIndeX_. The DHCP, Server and Set
    ''' levels beneath it must already exist. The function always returns Nothing, and the fields
    ''' live in NetCommandsVirtualListviewTrEE_.
    ''' </summary>
    Public Function InitializeNetshDHCPServerServerSetDatabasePathData(ByVal ParentIndeX_ As Integer) As MyCommandItemCollection
        ' Three matches New MyCommandItem(2) {} on the next line, whose upper bound 2 gives slots
        ' 0 to 2.
        NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DatabasePath).SubCommandsCollection.Count = 3
        ' Any items left from a previous call are dropped when this array is assigned.
        NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DatabasePath).SubCommandsCollection.Item = New MyCommandItem(2) {}
        NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DatabasePath).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        ' None of the three items gets a SubCommandsCollection here, in keeping with the
        ' end-of-branch mark.
        NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DatabasePath).SubCommandsCollection.IsEndOfBranch = True
        ' -1 lies outside slots 0 to 2, so the node starts with no selection.
        NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DatabasePath).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DatabasePath).SubCommandsCollection.ParentName = "Netsh DHCP Server Set DatabasePath"


        ' A new item goes into each slot before the With block configures it.
        NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DatabasePath).SubCommandsCollection.Item(0) = New MyCommandItem()
        With NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DatabasePath).SubCommandsCollection.Item(0)
            .Index = 0
            .DisplayName = "Target server"
            .InputControlType = InputControlTypeEnum.TextBox
            ' The only shared-values item here, using the same target-server group as the other
            ' Set nodes in this document.
            .SharedValuesGroupIndex = NetcommandsShareValuesGroupNo.SVG_TARGET_SERVER
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Target server at 4, New Path at 7 and Help at 8; positions 5 and 6 are left unused
            ' in this node.
            .SyntaxPosition = 4
        End With

        NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DatabasePath).SubCommandsCollection.Item(1) = New MyCommandItem()
        With NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DatabasePath).SubCommandsCollection.Item(1)
            .Index = 1
            .DisplayName = "New Path"
            .InputControlType = InputControlTypeEnum.TextBox
            .IsRequired = True
            .AutoQuote = True
            ' New Path is the only item in this document given a browse dialog type, set to
            ' Folder, while it stays a required, auto-quoted TextBox.
            .BrowseDialogType = BrowseDialogTypeStruct.Folder
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With

        NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DatabasePath).SubCommandsCollection.Item(2) = New MyCommandItem()
        With NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DatabasePath).SubCommandsCollection.Item(2)
            .Index = 2
            .DisplayName = "Help"
            ' Help has the fixed "/?" switch and no input control type or AutoQuote.
            .Switch = "/?"
            ' Double click runs it, unlike the two input items.
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 8
        End With

        Return Nothing
    End Function

End Module
