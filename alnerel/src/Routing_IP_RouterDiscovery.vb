''' <summary>
''' Builds the command menu under Netsh Routing IP RouterDiscovery: seven entries in all. Add,
''' Delete, Dump, Set and Show each take a sub-level built by their own Initialize function,
''' Uninstall is a leaf, and the last entry is Help. The layout matches the RIP level except that
''' there is no Install entry, so Set, Show, Uninstall and Help each sit one slot lower. Nothing is
''' kept in module state, and the filled collection is the return value.
''' </summary>
Module Routing_IP_RouterDiscovery

    Function InitializeNetshRoutingIPRouterDiscoveryData() As MyCommandItemCollection
        Dim NetshRoutingIPRouterDiscovery As MyCommandItemCollection
        ' An upper bound of 6 gives seven slots, 0 through 6, matching Count = 7.
        ReDim NetshRoutingIPRouterDiscovery.Item(6)
        NetshRoutingIPRouterDiscovery.Count = 7
        NetshRoutingIPRouterDiscovery.ExtractDataOfSelectedItemOnly = True
        ' -1 is outside 0..6, so nothing starts selected.
        NetshRoutingIPRouterDiscovery.CurrentlySelectedItemIndex = -1
        NetshRoutingIPRouterDiscovery.ParentName = "Netsh Routing IP RouterDiscovery"

        NetshRoutingIPRouterDiscovery.Item(0).DisplayName = "Add"
        NetshRoutingIPRouterDiscovery.Item(0).FullName = "Add Configuration Entry"
        NetshRoutingIPRouterDiscovery.Item(0).Switch = "add"
        NetshRoutingIPRouterDiscovery.Item(0).SyntaxPosition = 5
        ' On every entry here, Index repeats the slot number, so renumber both if entries are
        ' moved.
        NetshRoutingIPRouterDiscovery.Item(0).Index = 0
        ' The Add level built here in turn builds its seven-field interface parameter list, so
        ' this single call constructs the whole Add branch.
        NetshRoutingIPRouterDiscovery.Item(0).SubCommandsCollection = InitializeNetshRoutingIPRouterDiscoveryAddData()

        NetshRoutingIPRouterDiscovery.Item(1).DisplayName = "Delete"
        NetshRoutingIPRouterDiscovery.Item(1).FullName = "Delete Configuration Entry"
        NetshRoutingIPRouterDiscovery.Item(1).Switch = "delete"
        NetshRoutingIPRouterDiscovery.Item(1).SyntaxPosition = 5
        NetshRoutingIPRouterDiscovery.Item(1).Index = 1
        ' The Delete level holds only an Interface entry and Help, and its interface list holds a
        ' required name and Help.
        NetshRoutingIPRouterDiscovery.Item(1).SubCommandsCollection = InitializeNetshRoutingIPRouterDiscoveryDeleteData()

        NetshRoutingIPRouterDiscovery.Item(2).DisplayName = "Dump"
        NetshRoutingIPRouterDiscovery.Item(2).FullName = "Display Configuration Script"
        NetshRoutingIPRouterDiscovery.Item(2).Switch = "dump"
        NetshRoutingIPRouterDiscovery.Item(2).SyntaxPosition = 5
        NetshRoutingIPRouterDiscovery.Item(2).Index = 2
        ' Dump runs on double click yet still has a sub-level, which offers an output-file field
        ' and Help.
        NetshRoutingIPRouterDiscovery.Item(2).ExecuteOnDBLClick = True
        NetshRoutingIPRouterDiscovery.Item(2).SubCommandsCollection = InitializeNetshRoutingIPRouterDiscoveryDumpData()

        NetshRoutingIPRouterDiscovery.Item(3).DisplayName = "Set"
        NetshRoutingIPRouterDiscovery.Item(3).FullName = "Set Configuration Entry"
        NetshRoutingIPRouterDiscovery.Item(3).Switch = "set"
        NetshRoutingIPRouterDiscovery.Item(3).SyntaxPosition = 5
        NetshRoutingIPRouterDiscovery.Item(3).Index = 3
        ' The Set level mirrors Add, with an Interface entry whose parameter list has the same six
        ' fields plus Help.
        NetshRoutingIPRouterDiscovery.Item(3).SubCommandsCollection = InitializeNetshRoutingIPRouterDiscoverySetData()

        NetshRoutingIPRouterDiscovery.Item(4).DisplayName = "Show"
        NetshRoutingIPRouterDiscovery.Item(4).FullName = "Show Configuration Information"
        NetshRoutingIPRouterDiscovery.Item(4).Switch = "show"
        NetshRoutingIPRouterDiscovery.Item(4).SyntaxPosition = 5
        NetshRoutingIPRouterDiscovery.Item(4).Index = 4
        NetshRoutingIPRouterDiscovery.Item(4).SubCommandsCollection = InitializeNetshRoutingIPRouterDiscoveryShowData()

        NetshRoutingIPRouterDiscovery.Item(5).DisplayName = "Uninstall"
        NetshRoutingIPRouterDiscovery.Item(5).FullName = "Remove the routing protocol corresponding to the current context"
        NetshRoutingIPRouterDiscovery.Item(5).Switch = "uninstall"
        NetshRoutingIPRouterDiscovery.Item(5).SyntaxPosition = 5
        NetshRoutingIPRouterDiscovery.Item(5).Index = 5
        NetshRoutingIPRouterDiscovery.Item(5).ExecuteOnDBLClick = True
        ' Uninstall has no sub-level and runs on double click.
        NetshRoutingIPRouterDiscovery.Item(5).IsLeaf = True

        NetshRoutingIPRouterDiscovery.Item(6).DisplayName = "Help"
        NetshRoutingIPRouterDiscovery.Item(6).Switch = "?"
        ' Help takes position 6, one past the 5 shared by the command entries.
        NetshRoutingIPRouterDiscovery.Item(6).SyntaxPosition = 6
        NetshRoutingIPRouterDiscovery.Item(6).Index = 6
        NetshRoutingIPRouterDiscovery.Item(6).ExecuteOnDBLClick = True

        InitializeNetshRoutingIPRouterDiscoveryData = NetshRoutingIPRouterDiscovery

    End Function
End Module
