''' <summary>
''' Builds the RouterDiscovery Add level: an Interface entry whose parameter list comes from
''' InitializeNetshRoutingIPRouterDiscoveryAddInterfaceData, plus a Help entry.
''' </summary>
Module Routing_IP_RouterDiscovery_Add

    Function InitializeNetshRoutingIPRouterDiscoveryAddData() As MyCommandItemCollection
        Dim NetshRoutingIPRouterDiscoveryAdd As MyCommandItemCollection
        ' Upper bound 1 gives two slots, matching Count = 2.
        ReDim NetshRoutingIPRouterDiscoveryAdd.Item(1)
        NetshRoutingIPRouterDiscoveryAdd.Count = 2
        NetshRoutingIPRouterDiscoveryAdd.ExtractDataOfSelectedItemOnly = True
        ' -1 means neither entry starts selected.
        NetshRoutingIPRouterDiscoveryAdd.CurrentlySelectedItemIndex = -1
        NetshRoutingIPRouterDiscoveryAdd.ParentName = "Netsh Routing IP RouterDiscovery Add"

        NetshRoutingIPRouterDiscoveryAdd.Item(0).DisplayName = "Interface"
        NetshRoutingIPRouterDiscoveryAdd.Item(0).FullName = "Configures router discovery for the specified interface"
        NetshRoutingIPRouterDiscoveryAdd.Item(0).Switch = "interface"
        ' Position 6 is one past the 5 used by the level above.
        NetshRoutingIPRouterDiscoveryAdd.Item(0).SyntaxPosition = 6
        NetshRoutingIPRouterDiscoveryAdd.Item(0).Index = 0
        ' Builds the add interface parameter list eagerly, before this level is returned.
        NetshRoutingIPRouterDiscoveryAdd.Item(0).SubCommandsCollection = InitializeNetshRoutingIPRouterDiscoveryAddInterfaceData()

        NetshRoutingIPRouterDiscoveryAdd.Item(1).DisplayName = "Help"
        NetshRoutingIPRouterDiscoveryAdd.Item(1).Switch = "?"
        ' Here Help shares position 6 with Interface, while one level up Help sits one position
        ' above the commands.
        NetshRoutingIPRouterDiscoveryAdd.Item(1).SyntaxPosition = 6
        NetshRoutingIPRouterDiscoveryAdd.Item(1).Index = 1
        NetshRoutingIPRouterDiscoveryAdd.Item(1).ExecuteOnDBLClick = True

        InitializeNetshRoutingIPRouterDiscoveryAddData = NetshRoutingIPRouterDiscoveryAdd

    End Function

End Module
