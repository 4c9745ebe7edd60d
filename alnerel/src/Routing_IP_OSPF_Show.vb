''' <summary>
''' Builds the eleven-entry collection beneath "Netsh Routing IP OSPF Show", with one entry per show
''' switch and a final Help entry. Every entry uses syntax position 6, one level below the OSPF
''' entries that use 5. Five entries fill their child collections by calling other builders at
''' construction time: areastats, interface, lsdb, neighbor and virtifstats. Every entry except
''' interface is set to run on double-click, and every entry except interface and Help is flagged as
''' a leaf.
''' </summary>
Module Routing_IP_OSPF_Show
    '-----------------------------------------------------------------------
    Function InitializeNetshRoutingIPOSPFShowData() As MyCommandItemCollection
        Dim aNetshRoutingIPOSPFShowItemCollection As MyCommandItemCollection
        With aNetshRoutingIPOSPFShowItemCollection
            ' ReDim .Item(10) creates slots 0 to 10, which is eleven entries, matching the Count
            ' of 11 set on the next line. The two must be changed together.
            ReDim .Item(10)
            .Count = 11
            .ExtractDataOfSelectedItemOnly = True
            ' -1 is outside 0 to 10, so nothing starts out selected.
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh Routing IP OSPF Show"

            .Item(0).DisplayName = "Area"
            .Item(0).Switch = "area"
            .Item(0).SyntaxPosition = CommandSyntaxChildLevelTab._6_LevelsTab_
            .Item(0).Index = 0
            'Execute this command if double-clicked
            .Item(0).ExecuteOnDBLClick = True
            ' Area is a plain leaf: it runs on double-click and has no child collection.
            .Item(0).IsLeaf = True

            .Item(1).DisplayName = "Area statistics"
            .Item(1).Switch = "areastats"
            .Item(1).SyntaxPosition = CommandSyntaxChildLevelTab._6_LevelsTab_
            .Item(1).Index = 1
            'Execute this command if double-clicked
            .Item(1).ExecuteOnDBLClick = True
            .Item(1).IsLeaf = True
            ' Area statistics has both the leaf and double-click flags and also a child collection
            ' built by another builder. The lsdb, neighbor and virtifstats entries follow the same
            ' pattern.
            .Item(1).SubCommandsCollection = InitializeNetshRoutingIPOSPFShowAreaStatisticsData()

            .Item(2).DisplayName = "Global"
            .Item(2).Switch = "global"
            .Item(2).SyntaxPosition = CommandSyntaxChildLevelTab._6_LevelsTab_
            .Item(2).Index = 2
            'Execute this command if double-clicked
            .Item(2).ExecuteOnDBLClick = True
            .Item(2).IsLeaf = True

            .Item(3).DisplayName = "Interface"
            .Item(3).Switch = "interface"
            .Item(3).SyntaxPosition = CommandSyntaxChildLevelTab._6_LevelsTab_
            .Item(3).Index = 3
            ' Interface is the only entry here without ExecuteOnDBLClick or IsLeaf, so its child
            ' collection is the only thing this entry supplies.
            .Item(3).SubCommandsCollection = InitializeNetshRoutingIPOSPFShowInterfaceData()

            .Item(4).DisplayName = "LSDB"
            .Item(4).Switch = "lsdb"
            .Item(4).SyntaxPosition = CommandSyntaxChildLevelTab._6_LevelsTab_
            .Item(4).Index = 4
            'Execute this command if double-clicked
            .Item(4).ExecuteOnDBLClick = True
            .Item(4).IsLeaf = True
            ' Lsdb keeps both leaf flags and still receives a child collection.
            .Item(4).SubCommandsCollection = InitializeNetshRoutingIPOSPFShowLSDBData()

            .Item(5).DisplayName = "Neighbor"
            .Item(5).Switch = "neighbor"
            .Item(5).SyntaxPosition = CommandSyntaxChildLevelTab._6_LevelsTab_
            .Item(5).Index = 5
            'Execute this command if double-clicked
            .Item(5).ExecuteOnDBLClick = True
            .Item(5).IsLeaf = True
            .Item(5).SubCommandsCollection = InitializeNetshRoutingIPOSPFShowNeighborData()

            .Item(6).DisplayName = "Protocol filter"
            .Item(6).Switch = "protofilter"
            .Item(6).SyntaxPosition = CommandSyntaxChildLevelTab._6_LevelsTab_
            .Item(6).Index = 6
            'Execute this command if double-clicked
            .Item(6).ExecuteOnDBLClick = True
            ' Protocol filter, Route filter and Virt interface below are leaves without child
            ' collections.
            .Item(6).IsLeaf = True

            .Item(7).DisplayName = "Route filter"
            .Item(7).Switch = "routefilter"
            .Item(7).SyntaxPosition = CommandSyntaxChildLevelTab._6_LevelsTab_
            .Item(7).Index = 7
            'Execute this command if double-clicked
            .Item(7).ExecuteOnDBLClick = True
            .Item(7).IsLeaf = True

            .Item(8).DisplayName = "Virt interface"
            ' Only the two virtual-interface entries set FullName; the other entries leave it
            ' unassigned.
            .Item(8).FullName = "Virtual Interface"
            .Item(8).Switch = "virtif"
            .Item(8).SyntaxPosition = CommandSyntaxChildLevelTab._6_LevelsTab_
            .Item(8).Index = 8
            'Execute this command if double-clicked
            .Item(8).ExecuteOnDBLClick = True
            .Item(8).IsLeaf = True

            .Item(9).DisplayName = "Virt interface stats"
            .Item(9).FullName = "Virtual Interface statistics"
            .Item(9).Switch = "virtifstats"
            .Item(9).SyntaxPosition = CommandSyntaxChildLevelTab._6_LevelsTab_
            .Item(9).Index = 9
            'Execute this command if double-clicked
            .Item(9).ExecuteOnDBLClick = True
            .Item(9).IsLeaf = True
            ' This is the last of the five child-builder calls in this collection.
            .Item(9).SubCommandsCollection = InitializeNetshRoutingIPOSPFShowVirtInterfaceStatsData()

            .Item(10).DisplayName = "Help"
            ' Help here uses "?", while the help entries inside RIP argument collections use "/?"
            ' and set IsHelpItem.
            .Item(10).Switch = "?"
            .Item(10).SyntaxPosition = CommandSyntaxChildLevelTab._6_LevelsTab_
            .Item(10).Index = 10
            'Execute this command if double-clicked
            .Item(10).ExecuteOnDBLClick = True

        End With
        ' The assembled collection is returned through the function name.
        InitializeNetshRoutingIPOSPFShowData = aNetshRoutingIPOSPFShowItemCollection
    End Function
    '-----------------------------------------------------------------------
End Module
