''' <summary>
''' Builds the two-entry menu for the router discovery show level, an interface entry whose nested
''' options come from another initializer and a help entry, and returns the filled collection to its
''' caller.
''' </summary>
Module Routing_IP_RouterDiscovery_Show

    ''' <summary>
    ''' Menu under "show" that offers the interface option list and help. Only the selected entry
    ''' counts.
    ''' </summary>
    Function InitializeNetshRoutingIPRouterDiscoveryShowData() As MyCommandItemCollection
        Dim NetshRoutingIPRouterDiscoveryShow As MyCommandItemCollection
        ' ReDim with upper bound 1 gives slots 0 and 1, matching Count = 2, so adding an entry
        ' means raising both.
        ReDim NetshRoutingIPRouterDiscoveryShow.Item(1)
        NetshRoutingIPRouterDiscoveryShow.Count = 2
        NetshRoutingIPRouterDiscoveryShow.ExtractDataOfSelectedItemOnly = True
        ' -1 matches no item's Index, so no entry starts out selected.
        NetshRoutingIPRouterDiscoveryShow.CurrentlySelectedItemIndex = -1
        NetshRoutingIPRouterDiscoveryShow.ParentName = "Netsh Routing IP RouterDiscovery Show"

        NetshRoutingIPRouterDiscoveryShow.Item(0).DisplayName = "Interface"
        NetshRoutingIPRouterDiscoveryShow.Item(0).FullName = "Display the router discovery configuration"
        NetshRoutingIPRouterDiscoveryShow.Item(0).Switch = "interface"
        NetshRoutingIPRouterDiscoveryShow.Item(0).SyntaxPosition = 6
        NetshRoutingIPRouterDiscoveryShow.Item(0).Index = 0
        ' Runs on double-click, and the name option below it is optional.
        NetshRoutingIPRouterDiscoveryShow.Item(0).ExecuteOnDBLClick = True
        ' The nested interface options are built now, each time this menu is built.
        NetshRoutingIPRouterDiscoveryShow.Item(0).SubCommandsCollection = InitializeNetshRoutingIPRouterDiscoveryShowInterfaceData()

        NetshRoutingIPRouterDiscoveryShow.Item(1).DisplayName = "Help"
        NetshRoutingIPRouterDiscoveryShow.Item(1).Switch = "?"
        ' Shares syntax position 6 with the interface entry.
        NetshRoutingIPRouterDiscoveryShow.Item(1).SyntaxPosition = 6
        NetshRoutingIPRouterDiscoveryShow.Item(1).Index = 1
        NetshRoutingIPRouterDiscoveryShow.Item(1).ExecuteOnDBLClick = True

        ' Assigning to the function name sets the returned value.
        InitializeNetshRoutingIPRouterDiscoveryShowData = NetshRoutingIPRouterDiscoveryShow

    End Function

End Module
