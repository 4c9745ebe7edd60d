''' <summary>
''' Builds and returns the top-level menu of fourteen "show" choices as one MyCommandItemCollection,
''' each with a display name, a switch word and SyntaxPosition 5. Every entry but the final Help
''' entry is either flagged IsLeaf or given a nested collection by calling another Initialize...Data
''' function, and those calls run right here, so one call builds the whole tree below this menu. The
''' collection is set to extract only the selected item's data and starts with nothing selected.
''' Each entry's Index matches its array slot, so the two must be kept in step when entries are
''' added or reordered.
''' </summary>
Module Routing_IP_Show
''' <summary>
''' Eight entries call sub-list builders while this runs, so any cost or exception in them surfaces
''' here, and the returned value carries the full nested tree.
''' </summary>
Function InitializeNetshRoutingIPShowData() As MyCommandItemCollection
    Dim CommandsList As MyCommandItemCollection = Nothing

    ' Upper bound 13 gives 14 slots, indexes 0 to 13; Count below must stay one more than this
    ' bound whenever an entry is added.
    ReDim CommandsList.Item(13)
    CommandsList.Count = 14
    ' True at this menu level, whereas every shown parameter list below sets it False.
    CommandsList.ExtractDataOfSelectedItemOnly = True
    ' -1 lies outside the valid indexes 0 to 13, so no entry starts selected.
    CommandsList.CurrentlySelectedItemIndex = -1

    ' Entries flagged IsLeaf, like this one, get no SubCommandsCollection; entries that open
    ' further choices get one instead and leave IsLeaf unset.
    CommandsList.Item(0).DisplayName = "Boundary"
    CommandsList.Item(0).FullName = "configured multicast scope boundaries"
    CommandsList.Item(0).Switch = "boundary"
    ' Every entry here uses 5, while the shown sub-lists number their items from 6 or 7 upward, so
    ' this switch word always comes before their parameters.
    CommandsList.Item(0).SyntaxPosition = 5
    CommandsList.Item(0).Index = 0
    CommandsList.Item(0).ExecuteOnDBLClick = True
    CommandsList.Item(0).IsLeaf = True

    CommandsList.Item(1).DisplayName = "Boundary stats"
    CommandsList.Item(1).FullName = "current IP multicast boundaries"
    CommandsList.Item(1).Switch = "boundarystats"
    CommandsList.Item(1).SyntaxPosition = 5
    CommandsList.Item(1).Index = 1
    CommandsList.Item(1).ExecuteOnDBLClick = True
    CommandsList.Item(1).SubCommandsCollection = InitializeNetshRoutingIPShowBoundaryStatsData()

    CommandsList.Item(2).DisplayName = "Filter"
    CommandsList.Item(2).FullName = "packet filter information for the specified interface"
    CommandsList.Item(2).Switch = "filter"
    CommandsList.Item(2).SyntaxPosition = 5
    CommandsList.Item(2).Index = 2
    CommandsList.Item(2).ExecuteOnDBLClick = True
    CommandsList.Item(2).SubCommandsCollection = InitializeNetshRoutingIPShowFilterData()

    CommandsList.Item(3).DisplayName = "Interface"
    CommandsList.Item(3).FullName = "information for the specified interface"
    CommandsList.Item(3).Switch = "interface"
    CommandsList.Item(3).SyntaxPosition = 5
    CommandsList.Item(3).Index = 3
    CommandsList.Item(3).ExecuteOnDBLClick = True
    CommandsList.Item(3).SubCommandsCollection = InitializeNetshRoutingIPShowInterfaceData()

    CommandsList.Item(4).DisplayName = "Logging level"
    CommandsList.Item(4).FullName = "global logging level information"
    CommandsList.Item(4).Switch = "loglevel"
    CommandsList.Item(4).SyntaxPosition = 5
    CommandsList.Item(4).Index = 4
    CommandsList.Item(4).ExecuteOnDBLClick = True
    CommandsList.Item(4).IsLeaf = True

    CommandsList.Item(5).DisplayName = "MFE"
    CommandsList.Item(5).FullName = "multicast forwarding entries "
    CommandsList.Item(5).Switch = "mfe"
    CommandsList.Item(5).SyntaxPosition = 5
    CommandsList.Item(5).Index = 5
    ' MFE and the following MFE statistics entry are the only entries at this level that do not
    ' set ExecuteOnDBLClick.
    CommandsList.Item(5).SubCommandsCollection = InitializeNetshRoutingIPShowMFEData()

    CommandsList.Item(6).DisplayName = "MFE statistics"
    CommandsList.Item(6).FullName = "multicast forwarding entry statistics"
    CommandsList.Item(6).Switch = "mfestats"
    CommandsList.Item(6).SyntaxPosition = 5
    CommandsList.Item(6).Index = 6
    CommandsList.Item(6).SubCommandsCollection = InitializeNetshRoutingIPShowMFEStatisticsData()

    CommandsList.Item(7).DisplayName = "Persistent routes"
    CommandsList.Item(7).FullName = "information about persistent static routes for the specified interface"
    CommandsList.Item(7).Switch = "persistentroutes"
    CommandsList.Item(7).SyntaxPosition = 5
    CommandsList.Item(7).Index = 7
    CommandsList.Item(7).ExecuteOnDBLClick = True
    CommandsList.Item(7).SubCommandsCollection = InitializeNetshRoutingIPShowPersistentRoutesData()

    CommandsList.Item(8).DisplayName = "Pref for protocol"
    CommandsList.Item(8).FullName = "preference levels for all protocols"
    CommandsList.Item(8).Switch = "preferenceforprotocol"
    CommandsList.Item(8).SyntaxPosition = 5
    CommandsList.Item(8).Index = 8
    CommandsList.Item(8).ExecuteOnDBLClick = True
    CommandsList.Item(8).IsLeaf = True

    CommandsList.Item(9).DisplayName = "Protocol"
    CommandsList.Item(9).FullName = "all configured IP protocols"
    CommandsList.Item(9).Switch = "protocol"
    CommandsList.Item(9).SyntaxPosition = 5
    CommandsList.Item(9).Index = 9
    CommandsList.Item(9).ExecuteOnDBLClick = True
    CommandsList.Item(9).IsLeaf = True

    CommandsList.Item(10).DisplayName = "RTM destinations"
    CommandsList.Item(10).FullName = "destinations in the routing table"
    CommandsList.Item(10).Switch = "rtmdestinations"
    CommandsList.Item(10).SyntaxPosition = 5
    CommandsList.Item(10).Index = 10
    CommandsList.Item(10).ExecuteOnDBLClick = True
    CommandsList.Item(10).SubCommandsCollection = InitializeNetshRoutingIPShowRTMDestinationsData()

    CommandsList.Item(11).DisplayName = "RTM routes"
    CommandsList.Item(11).FullName = "routes in the routing table"
    CommandsList.Item(11).Switch = "rtmroutes"
    CommandsList.Item(11).SyntaxPosition = 5
    CommandsList.Item(11).Index = 11
    CommandsList.Item(11).ExecuteOnDBLClick = True
    CommandsList.Item(11).SubCommandsCollection = InitializeNetshRoutingIPShowRTMRoutesData()

    CommandsList.Item(12).DisplayName = "Multicast scopes"
    CommandsList.Item(12).FullName = "multicast scopes configured on the router"
    CommandsList.Item(12).Switch = "scope"
    CommandsList.Item(12).SyntaxPosition = 5
    CommandsList.Item(12).Index = 12
    CommandsList.Item(12).ExecuteOnDBLClick = True
    CommandsList.Item(12).IsLeaf = True

    ' Help has no FullName, no IsLeaf and no sub-list, and its switch is "?" whereas the
    ' sub-lists' help items use "/?".
    CommandsList.Item(13).DisplayName = "Help"
    CommandsList.Item(13).Switch = "?"
    CommandsList.Item(13).SyntaxPosition = 5
    CommandsList.Item(13).Index = 13
    CommandsList.Item(13).ExecuteOnDBLClick = True

    Return CommandsList
End Function
End Module
