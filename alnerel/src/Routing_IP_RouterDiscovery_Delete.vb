''' <summary>
''' Builds the RouterDiscovery Delete level: an Interface entry, whose parameter list is made by
''' InitializeNetshRoutingIPRouterDiscoveryDeleteInterfaceData, and a Help entry.
''' </summary>
Module Routing_IP_RouterDiscovery_Delete

    Function InitializeNetshRoutingIPRouterDiscoveryDeleteData() As MyCommandItemCollection
        Dim NetshRoutingIPRouterDiscoveryDelete As MyCommandItemCollection
        ' Item(1) gives slots 0 and 1, matching Count = 2.
        ReDim NetshRoutingIPRouterDiscoveryDelete.Item(1)
        NetshRoutingIPRouterDiscoveryDelete.Count = 2
        NetshRoutingIPRouterDiscoveryDelete.ExtractDataOfSelectedItemOnly = True
        ' -1 means neither entry starts selected.
        NetshRoutingIPRouterDiscoveryDelete.CurrentlySelectedItemIndex = -1
        NetshRoutingIPRouterDiscoveryDelete.ParentName = "Netsh Routing IP RouterDiscovery Delete"

        NetshRoutingIPRouterDiscoveryDelete.Item(0).DisplayName = "Interface"
        NetshRoutingIPRouterDiscoveryDelete.Item(0).FullName = "delete router discovery configuration for the specified interface"
        NetshRoutingIPRouterDiscoveryDelete.Item(0).Switch = "interface"
        NetshRoutingIPRouterDiscoveryDelete.Item(0).SyntaxPosition = 6
        NetshRoutingIPRouterDiscoveryDelete.Item(0).Index = 0
        ' Building the sub-level here constructs the delete interface list before this function
        ' returns.
        NetshRoutingIPRouterDiscoveryDelete.Item(0).SubCommandsCollection = InitializeNetshRoutingIPRouterDiscoveryDeleteInterfaceData()

        NetshRoutingIPRouterDiscoveryDelete.Item(1).DisplayName = "Help"
        NetshRoutingIPRouterDiscoveryDelete.Item(1).Switch = "?"
        ' Help and Interface both use position 6, one past the 5 used by the level above.
        NetshRoutingIPRouterDiscoveryDelete.Item(1).SyntaxPosition = 6
        NetshRoutingIPRouterDiscoveryDelete.Item(1).Index = 1
        NetshRoutingIPRouterDiscoveryDelete.Item(1).ExecuteOnDBLClick = True

        InitializeNetshRoutingIPRouterDiscoveryDeleteData = NetshRoutingIPRouterDiscoveryDelete

    End Function

End Module
