''' <summary>
''' Builds the "Netsh DHCP Server Scope" branch of the shared NetCommandsVirtualListviewTrEE_ tree
''' in place, at the fixed path Item(parentIndeX_), then child 2, child 2, child 7. It sizes that
''' node's child array to six entries and sets list-level flags. It then fills each child (Add,
''' Delete, Dump, Initiate, Set, Show) and at once calls that child's own initializer with the same
''' parentIndeX_ to build the next level down. The Show initializer writes beneath slot 5, which is
''' created here, so this method must run before it and after the nodes above the path exist.
''' </summary>
Module DHCP_Server_Scope
    ''' <summary>
    ''' parentIndeX_ selects the top-level tree entry, and every write below starts from that entry,
    ''' so different values build this branch under different entries.
    ''' </summary>
    Public Function InitializeNetshDHCPDHCPServerScopeData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        With NetCommandsVirtualListviewTrEE_
            ' ReDim without Preserve replaces the child array with one whose upper bound is 5,
            ' giving six slots, 0 to 5. Anything stored there before, including deeper levels
            ' built by an earlier run, is dropped, so this must come before the child assignments
            ' and nested initializers.
            ReDim .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5)
            ' Count is set by hand and must equal the array length: upper bound 5 plus one gives
            ' 6. Adding or removing a child means changing the ReDim bound, this value and the
            ' Index values together.
            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Count = 6
            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.ExtractDataOfSelectedItemOnly = True
            ' Selection starts at -1, outside the valid child index range 0 to 5.
            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.CurrentlySelectedItemIndex = -1
            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.ParentName = "Netsh DHCP Server Scope"
            '=====================================================================

            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0).DisplayName = "Add"
            ' Each child gets the same four fields. SyntaxPosition 7 is shared by every sibling at
            ' this depth, and Index repeats the child's array slot number.
            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0).Switch = "add"
            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0).SyntaxPosition = 7
            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0).Index = 0
            ' Called only after this child's fields are set. It is handed parentIndeX_ rather than
            ' a node, and its return value is discarded.
            DHCP_Server_Scope_Add.InitializeNetshDHCPServerScopeAddData(parentIndeX_)

            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(1).DisplayName = "Delete"
            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(1).Switch = "delete"
            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(1).SyntaxPosition = 7
            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(1).Index = 1
            ' Same pattern as Add: the fields are filled first, then the child's initializer is
            ' called with the same parentIndeX_.
            DHCP_Server_Scope_Delete.InitializeNetshDHCPServerScopedeleteData(parentIndeX_)

            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(2).DisplayName = "Dump"
            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(2).Switch = "dump"
            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(2).SyntaxPosition = 7
            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(2).Index = 2
            DHCP_Server_Scope_Dump.InitializeNetshDHCPServerScopeDumpData(parentIndeX_)

            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(3).DisplayName = "Initiate"
            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(3).Switch = "initiate"
            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(3).SyntaxPosition = 7
            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(3).Index = 3
            DHCP_Server_Scope_Initiate.InitializeNetshDHCPServerScopeInitiateData(parentIndeX_)

            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).DisplayName = "Set"
            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).Switch = "set"
            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SyntaxPosition = 7
            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).Index = 4
            DHCP_Server_Scope_Set.InitializeNetshDHCPServerScopeSetData(parentIndeX_)

            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).DisplayName = "Show"
            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).Switch = "show"
            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SyntaxPosition = 7
            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).Index = 5
            ' The Show initializer re-creates the child array inside slot 5, which the ReDim above
            ' created. Moving this call before that ReDim would let the ReDim wipe the Show
            ' subtree.
            DHCP_Server_Scope_Show.InitializeNetshDHCPServerScopeShowData(parentIndeX_)
        End With
    End Function
End Module
