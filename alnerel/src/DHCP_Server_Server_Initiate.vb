''' <summary>
''' Makes slot 5 of the server branch a two-entry menu, authorization and reconcile, that is not an
''' end of branch. Unlike the Add menu, each entry's item list comes back as a value from an
''' initializer that takes no parent index. That value is stored directly on the entry.
''' </summary>
Module DHCP_Server_Server_Initiate

    Public Function InitializeNetshDHCPServerServerInitiateData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        ' Count 2 matches ReDim upper bound 1, which yields indexes 0 and 1.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SubCommandsCollection.Count = 2
        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1)
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SubCommandsCollection.ExtractDataOfSelectedItemOnly = True
        ' This is False, where the leaf forms set True. Both entries below carry sub-collections
        ' of their own.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SubCommandsCollection.IsEndOfBranch = False
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SubCommandsCollection.ParentName = "Netsh DHCP Server Initiate"

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0)
            .Index = 0
            .DisplayName = "Authorization"
            .Switch = "auth"
            .ExecuteOnDBLClick = True
            .IsLeaf = True
            .SyntaxPosition = 6
            ' The returned collection is assigned as is, and nothing in this method changes it
            ' afterwards.
            .SubCommandsCollection = DHCP_Server_Initiate_Auth.InitializeNetshDHCPServerInitiateAuthData()
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1)
            .Index = 1
            .DisplayName = "Reconcile"
            .Switch = "reconcile"
            .IsLeaf = True
            .ExecuteOnDBLClick = True
            .SyntaxPosition = 6
            ' This has the same shape as the authorization entry: leaf, double-click execution,
            ' position 6, and a collection from its own initializer.
            .SubCommandsCollection = DHCP_Server_Initiate_Reconcile.InitializeNetshDHCPServerInitiateReconcileData()
        End With

    End Function

End Module
