''' <summary>
''' Builds the three entries of a netsh DHCP server setting in NetCommandsVirtualListviewTrEE_. Each
''' assignment and With block walks ParentIndeX_, DHCP, Server, Set and DetectConflictRetry anew.
''' The count, item array and node flags are written first. Then the three slots are filled in order
''' with the target server, a required retry number and help.
''' </summary>
Module DHCP_Server_Server_Set_DetectConflictRetry


    ''' <summary>
    ''' Fills the DetectConflictRetry node under the entry at ParentIndeX_. The DHCP, Server and
    ''' Set levels below that entry must already exist. It always returns Nothing, and the caller
    ''' uses the tree instead.
    ''' </summary>
    Public Function InitializeNetshDHCPServerServerSetDetectConflictRetryData(ByVal ParentIndeX_ As Integer) As MyCommandItemCollection
        ' Upper bound 2 in New MyCommandItem(2) {} on the next line gives slots 0, 1 and 2, three
        ' in all, matching this Count.
        NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DetectConflictRetry).SubCommandsCollection.Count = 3
        ' This replaces the array, so calling again rebuilds the node from empty slots.
        NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DetectConflictRetry).SubCommandsCollection.Item = New MyCommandItem(2) {}
        NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DetectConflictRetry).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DetectConflictRetry).SubCommandsCollection.IsEndOfBranch = True
        ' -1 is outside slots 0 to 2, so no item starts selected.
        NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DetectConflictRetry).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DetectConflictRetry).SubCommandsCollection.ParentName = "Netsh DHCP Server Set DetectConflictRetry"


        ' A new item is placed in each slot before the With block sets its fields.
        NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DetectConflictRetry).SubCommandsCollection.Item(0) = New MyCommandItem()
        With NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DetectConflictRetry).SubCommandsCollection.Item(0)
            .Index = 0
            .DisplayName = "Target server"
            .InputControlType = InputControlTypeEnum.TextBox
            ' The only grouped item here, sharing the target-server group with item 0 of the other
            ' Set nodes in this document.
            .SharedValuesGroupIndex = NetcommandsShareValuesGroupNo.SVG_TARGET_SERVER
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Target server at 4, Retry Number at 7 and Help at 8; no item here uses 5 or 6.
            .SyntaxPosition = 4
        End With

        NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DetectConflictRetry).SubCommandsCollection.Item(1) = New MyCommandItem()
        With NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DetectConflictRetry).SubCommandsCollection.Item(1)
            .Index = 1
            .DisplayName = "Retry Number"
            ' The retry count is typed into a TextBox; unlike the 0/1 flags in the DNSConfig and
            ' DatabaseRestoreFlag nodes, no combo list is attached.
            .InputControlType = InputControlTypeEnum.TextBox
            ' Required, while Target server is not.
            .IsRequired = True
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With

        NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DetectConflictRetry).SubCommandsCollection.Item(2) = New MyCommandItem()
        With NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DetectConflictRetry).SubCommandsCollection.Item(2)
            .Index = 2
            .DisplayName = "Help"
            ' Help has the fixed "/?" switch and sets no InputControlType or AutoQuote.
            .Switch = "/?"
            ' Double click runs it, the only item in this node with that flag.
            .ExecuteOnDBLClick = True
            ' The help background color sets it apart from the two group 1 items.
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 8
        End With

        Return Nothing
    End Function

End Module
