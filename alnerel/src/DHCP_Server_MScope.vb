''' <summary>
''' Fills the command list reached by starting at entry parentIndeX_ of
''' NetCommandsVirtualListviewTrEE_ and stepping down through child 2, child 2 and child 6. The
''' six-slot array and the list's header fields are set first. Then each slot in turn gets its
''' display text, keyword, syntax position and index, and straight after that the matching module's
''' initializer is called with the same parentIndeX_ to fill that entry's own children. The Show
''' initializer reaches its entry through this same chain of indexes, so this list must already hold
''' its array before that call runs.
''' </summary>
Friend Module DHCP_Server_MScope
    Public Function InitializeNetshDHCPServerMScopeData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        'Index of this breadcrump 2.2.6

        'Initialize Data For MyCommandItemCollection
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item = New MyCommandItem(5) {}
        ' New MyCommandItem(5) {} declares an upper bound of 5, which gives slots 0 through 5, six
        ' in all, so Count is set to 6 to match; adding a command means raising both the bound and
        ' this count together.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Count = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.ExtractDataOfSelectedItemOnly = True
        ' -1 lies below the first slot, 0, so the list starts with no command selected.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.ParentName = "Netsh DHCP Server MScope"

        'Sub Commands No  1  Data Adds an MScope to the server. 
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).DisplayName = "Add"
        'SubCommand 1 Keyword    Adds a multicast scope. 
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).Switch = "add"

        ' Every entry in this list gets SyntaxPosition 7, while each entry one level further down,
        ' in the Show list, gets 8, so the number rises by one with each level of nesting.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SyntaxPosition = 7
        ' Index repeats the slot number, 0 here, and every later entry does the same, so moving a
        ' command to another slot means changing both values together.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).Index = 0
        ' Runs only after slot 0's four fields are set, and is handed parentIndeX_ alone rather
        ' than the entry object.
        DHCP_Server_MScope_add.InitializeNetshDHCPServerMScopeAddData(parentIndeX_)

        'Sub Commands No  2  Data Deletes an MScope on the server. 
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).DisplayName = "Delete"
        'SubCommand 2 Keyword    Deletes a multicast scope. 
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).Switch = "delete"

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SyntaxPosition = 7
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).Index = 1
        ' Same order as for Add: slot 1 is filled completely, then its initializer is called with
        ' parentIndeX_.
        DHCP_Server_MScope_delete.InitializeNetshDHCPServerMScopedeleteData(parentIndeX_)

        'Sub Commands No  3  Data Dumps the configuration. 
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).DisplayName = "Dump"
        'SubCommand 3 Keyword    Dumps the configuration. 
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).Switch = "dump"

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).SyntaxPosition = 7
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).Index = 2
        DHCP_Server_MScope_Dump.InitializeNetshDHCPServerMScopeDumpData(parentIndeX_)

        'Sub Commands No  4  Data Initiates an MScope on the server. 
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(3).DisplayName = "Initiate"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(3).Switch = "initiate"

        ' Initiate and Set carry no keyword comment, yet follow the same pattern as the others: a
        ' lower-case switch, position 7 and an index equal to the slot.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(3).SyntaxPosition = 7
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(3).Index = 3
        DHCP_Server_MScope_Initiate.InitializeNetshDHCPServerMScopeInitiateData(parentIndeX_)

        'Sub Commands No  5  Data Sets an MScope on the server. 
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(4).DisplayName = "Set"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(4).Switch = "set"

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(4).SyntaxPosition = 7
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(4).Index = 4
        DHCP_Server_MScope_Set.InitializeNetshDHCPServerMScopeSetData(parentIndeX_)

        'Sub Commands No  6  Data Displays information about an MScope on the server. 
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).DisplayName = "Show"
        'SubCommand 6 Keyword    Displays a list of multicast scopes. 
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).Switch = "show"

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).SyntaxPosition = 7
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).Index = 5
        ' The Show initializer follows this same path to slot 5, replaces that entry's child array
        ' with nine new slots and fills each one as a leaf with SyntaxPosition 8; as the last call
        ' here, it runs only once all six slots already hold their fields.
        DHCP_Server_MScope_Show.InitializeNetshDHCPServerMScopeShowData(parentIndeX_)

    End Function
End Module
