''' <summary>
''' Builds the RouterDiscovery Set level: an Interface entry, whose six-field parameter list comes
''' from InitializeNetshRoutingIPRouterDiscoverySetInterfaceData, and a Help entry.
''' </summary>
Module Routing_IP_RouterDiscovery_Set

    Function InitializeNetshRoutingIPRouterDiscoverySetData() As MyCommandItemCollection
        Dim NetshRoutingIPRouterDiscoverySet As MyCommandItemCollection
        ' Upper bound 1 gives two slots, matching Count = 2.
        ReDim NetshRoutingIPRouterDiscoverySet.Item(1)
        NetshRoutingIPRouterDiscoverySet.Count = 2
        NetshRoutingIPRouterDiscoverySet.ExtractDataOfSelectedItemOnly = True
        NetshRoutingIPRouterDiscoverySet.CurrentlySelectedItemIndex = -1
        NetshRoutingIPRouterDiscoverySet.ParentName = "Netsh Routing IP RouterDiscovery Set"

        NetshRoutingIPRouterDiscoverySet.Item(0).DisplayName = "Interface"
        NetshRoutingIPRouterDiscoverySet.Item(0).FullName = "Configure router discovery for the specified interface"
        NetshRoutingIPRouterDiscoverySet.Item(0).Switch = "interface"
        ' Position 6 is one past the 5 used by the level above.
        NetshRoutingIPRouterDiscoverySet.Item(0).SyntaxPosition = 6
        NetshRoutingIPRouterDiscoverySet.Item(0).Index = 0
        ' The set interface list is built here, before this level is returned.
        NetshRoutingIPRouterDiscoverySet.Item(0).SubCommandsCollection = InitializeNetshRoutingIPRouterDiscoverySetInterfaceData()

        NetshRoutingIPRouterDiscoverySet.Item(1).DisplayName = "Help"
        ' Help uses the menu-level "?" switch and the same position, 6, as Interface.
        NetshRoutingIPRouterDiscoverySet.Item(1).Switch = "?"
        NetshRoutingIPRouterDiscoverySet.Item(1).SyntaxPosition = 6
        NetshRoutingIPRouterDiscoverySet.Item(1).Index = 1
        NetshRoutingIPRouterDiscoverySet.Item(1).ExecuteOnDBLClick = True

        InitializeNetshRoutingIPRouterDiscoverySetData = NetshRoutingIPRouterDiscoverySet

    End Function

End Module
