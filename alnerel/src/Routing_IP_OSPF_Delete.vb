''' <summary>
''' Builds the menu data for the delete branch of netsh routing ip ospf as one collection of eight
''' entries: seven objects that can be deleted, plus a help entry. Each object entry gets its
''' parameter list by calling a builder function, such as the neighbor, protocol filter, range,
''' route filter or virtual interface builder. Calling this function therefore builds all of those
''' child collections as well. This parent collection limits extraction to the selected item only.
''' The child builders for neighbor, protocol filter, range, route filter and virtual interface set
''' that flag to False and mark themselves as the end of a branch.
''' </summary>
Module Routing_IP_OSPF_Delete

    Public Function InitializeNetshRoutingIPOSPFDeleteData() As MyCommandItemCollection

        ' ReDim with upper bound 7 creates slots 0 through 7, which are the eight entries that
        ' Count reports. Adding an entry means raising both numbers together, or Count and the
        ' array length disagree.
        ReDim InitializeNetshRoutingIPOSPFDeleteData.Item(7)
        InitializeNetshRoutingIPOSPFDeleteData.Count = 8
        InitializeNetshRoutingIPOSPFDeleteData.ExtractDataOfSelectedItemOnly = True
        ' -1 lies outside the valid indices 0 to 7, so the collection starts with no entry chosen.
        InitializeNetshRoutingIPOSPFDeleteData.CurrentlySelectedItemIndex = -1
        InitializeNetshRoutingIPOSPFDeleteData.ParentName = "Netsh Routing IP OSPF Delete"

        '===========================================================
        'Netsh Routing IP OSPF Delete Area
        '===========================================================
        With InitializeNetshRoutingIPOSPFDeleteData.Item(0)
            .DisplayName = "Area"
            .Switch = "area"
            ' All eight entries share SyntaxPosition 6, one step before the child parameter items,
            ' which start at 7 and count upward.
            .SyntaxPosition = 6
            ' Index repeats the entry's own array slot, so keep the two equal when entries are
            ' reordered or inserted.
            .Index = 0
            ' The child builder runs here, so its whole parameter collection exists before this
            ' function returns.
            .SubCommandsCollection = InitializeNetshRoutingIPOSPFDeleteAreaData()

        End With

        '===========================================================
        'Netsh Routing IP OSPF Delete Interface
        '===========================================================
        With InitializeNetshRoutingIPOSPFDeleteData.Item(1)
            .DisplayName = "Interface"
            .Switch = "interface"
            .SyntaxPosition = 6
            .Index = 1
            .SubCommandsCollection = InitializeNetshRoutingIPOSPFDeleteInterfaceData()
        End With


        '===========================================================
        'Netsh Routing IP OSPF Delete Neighbor
        '===========================================================
        With InitializeNetshRoutingIPOSPFDeleteData.Item(2)
            .DisplayName = "Neighbor"
            .Switch = "neighbor"
            .SyntaxPosition = 6
            .Index = 2
            .SubCommandsCollection = InitializeNetshRoutingIPOSPFDeleteNeighborData()
        End With


        '===========================================================
        'Netsh Routing IP OSPF Delete ProtoFilter
        '===========================================================
        With InitializeNetshRoutingIPOSPFDeleteData.Item(3)
            .DisplayName = "Protocol filter"
            .Switch = "protofilter"
            .SyntaxPosition = 6
            .Index = 3
            .SubCommandsCollection = InitializeNetshRoutingIPOSPFDeleteProtoFilterData()
        End With

        '===========================================================
        'Netsh Routing IP OSPF Delete Range
        '===========================================================
        With InitializeNetshRoutingIPOSPFDeleteData.Item(4)
            .DisplayName = "Range"
            .Switch = "range"
            .SyntaxPosition = 6
            .Index = 4
            .SubCommandsCollection = InitializeNetshRoutingIPOSPFDeleteRangeData()
        End With


        '===========================================================
        'Netsh Routing IP OSPF Delete Route filter
        '===========================================================
        With InitializeNetshRoutingIPOSPFDeleteData.Item(5)
            .DisplayName = "Route filter"
            .Switch = "routefilter"
            .SyntaxPosition = 6
            .Index = 5
            .SubCommandsCollection = InitializeNetshRoutingIPOSPFDeleteRouteFilterData()
        End With


        '===========================================================
        'Netsh Routing IP OSPF Delete Virtif
        '===========================================================
        With InitializeNetshRoutingIPOSPFDeleteData.Item(6)
            .DisplayName = "Virt interface"
            ' Only this entry sets FullName next to its shorter DisplayName.
            .FullName = "Virtual Interface"
            .Switch = "virtif"
            .SyntaxPosition = 6
            .Index = 6
            .SubCommandsCollection = InitializeNetshRoutingIPOSPFDeleteVirtInterfaceData()
        End With


        '===========================================================
        'Help
        '===========================================================
        With InitializeNetshRoutingIPOSPFDeleteData.Item(7)
            ' The help entry has no child collection and is the only entry here flagged
            ' ExecuteOnDBLClick.
            .DisplayName = "Help"
            .Switch = "?"
            .SyntaxPosition = 6
            .Index = 7
            .ExecuteOnDBLClick = True
        End With


        ' The function name doubles as the local result variable, so this returns the filled
        ' collection together with every child collection attached above.
        Return InitializeNetshRoutingIPOSPFDeleteData


    End Function

End Module
