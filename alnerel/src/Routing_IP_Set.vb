''' <summary>
''' Builds the first menu level beneath the netsh routing ip set command as a nine-entry collection.
''' Each entry carries a display label, a longer description, the keyword written into the command
''' and a syntax slot. Every entry except Help also gets a child collection produced by calling
''' another builder. Because each child builder runs inside this call, one call yields the whole set
''' subtree at once. The function name doubles as the return variable, so the fields assigned to it
''' are what the caller receives.
''' </summary>
Module Routing_IP_Set

    Public Function InitializeNetshRoutingIPSetData() As MyCommandItemCollection

        ' New MyCommandItem(8) {} gives upper bound 8, so there are nine slots, 0 through 8, which
        ' is why Count on the next line is 9. Adding or removing an entry means changing both
        ' numbers and keeping each Index equal to its slot. Entries are filled in place with no
        ' New, which works only if MyCommandItem is a structure; class elements would start as
        ' Nothing.
        InitializeNetshRoutingIPSetData.Item = New MyCommandItem(8) {}
        InitializeNetshRoutingIPSetData.Count = 9
        ' True at this branch level, while every leaf collection in this document sets it False
        ' and sets IsEndOfBranch True instead.
        InitializeNetshRoutingIPSetData.ExtractDataOfSelectedItemOnly = True
        ' -1 lies outside the valid slot range 0..8, so the collection starts with no entry
        ' chosen.
        InitializeNetshRoutingIPSetData.CurrentlySelectedItemIndex = -1

        InitializeNetshRoutingIPSetData.Item(0).DisplayName = "Filter"
        InitializeNetshRoutingIPSetData.Item(0).FullName = "Change the default action for the filter type or fragment check setting for the specified interface"
        InitializeNetshRoutingIPSetData.Item(0).Switch = "filter"
        ' Each entry that opens a child collection sits at syntax position 5, and the set leaf
        ' collections shown here start their own entries at 6, one step later.
        InitializeNetshRoutingIPSetData.Item(0).SyntaxPosition = 5
        InitializeNetshRoutingIPSetData.Item(0).Index = 0
        ' The child collection is built eagerly by its own builder, so any change to that builder
        ' shows up in the next tree built here.
        InitializeNetshRoutingIPSetData.Item(0).SubCommandsCollection = InitializeNetshRoutingIPSetFilterData()

        InitializeNetshRoutingIPSetData.Item(1).DisplayName = "Interface"
        InitializeNetshRoutingIPSetData.Item(1).FullName = "IP forwarding on the specified interface"
        InitializeNetshRoutingIPSetData.Item(1).Switch = "interface"
        InitializeNetshRoutingIPSetData.Item(1).SyntaxPosition = 5
        InitializeNetshRoutingIPSetData.Item(1).Index = 1
        InitializeNetshRoutingIPSetData.Item(1).SubCommandsCollection = InitializeNetshRoutingIPSetInterfaceData()

        InitializeNetshRoutingIPSetData.Item(2).DisplayName = "Logging level"
        InitializeNetshRoutingIPSetData.Item(2).FullName = "global logging level"
        InitializeNetshRoutingIPSetData.Item(2).Switch = "loglevel"
        InitializeNetshRoutingIPSetData.Item(2).SyntaxPosition = 5
        InitializeNetshRoutingIPSetData.Item(2).Index = 2
        InitializeNetshRoutingIPSetData.Item(2).SubCommandsCollection = InitializeNetshRoutingIPSetLogLevelData()

        InitializeNetshRoutingIPSetData.Item(3).DisplayName = "Persistent route"
        InitializeNetshRoutingIPSetData.Item(3).FullName = "Modify a persistent static route on the specified interface"
        InitializeNetshRoutingIPSetData.Item(3).Switch = "persistentroute"
        InitializeNetshRoutingIPSetData.Item(3).SyntaxPosition = 5
        InitializeNetshRoutingIPSetData.Item(3).Index = 3
        InitializeNetshRoutingIPSetData.Item(3).SubCommandsCollection = InitializeNetshRoutingIPSetPersistentRouteData()

        InitializeNetshRoutingIPSetData.Item(4).DisplayName = "Pref for protocol"
        InitializeNetshRoutingIPSetData.Item(4).FullName = "Set a new preference level to a specified routing protocol"
        InitializeNetshRoutingIPSetData.Item(4).Switch = "preferenceforprotocol"
        InitializeNetshRoutingIPSetData.Item(4).SyntaxPosition = 5
        InitializeNetshRoutingIPSetData.Item(4).Index = 4
        InitializeNetshRoutingIPSetData.Item(4).SubCommandsCollection = InitializeNetshRoutingIPSetPreferenceForProtocolData()

        InitializeNetshRoutingIPSetData.Item(5).DisplayName = "RTM route"
        InitializeNetshRoutingIPSetData.Item(5).FullName = "Modify a non-persistent network management route for the specified interface or next hop count"
        InitializeNetshRoutingIPSetData.Item(5).Switch = "rtmroute"
        InitializeNetshRoutingIPSetData.Item(5).SyntaxPosition = 5
        InitializeNetshRoutingIPSetData.Item(5).Index = 5
        ' The builder name spells Persitent as it stands; the rtmroute entry is wired to that
        ' builder.
        InitializeNetshRoutingIPSetData.Item(5).SubCommandsCollection = InitializeNetshRoutingIPSetNonPersitentRouteData()

        InitializeNetshRoutingIPSetData.Item(6).DisplayName = "Multicast scope"
        InitializeNetshRoutingIPSetData.Item(6).FullName = "name of a multicast scope"
        InitializeNetshRoutingIPSetData.Item(6).Switch = "scope"
        InitializeNetshRoutingIPSetData.Item(6).SyntaxPosition = 5
        InitializeNetshRoutingIPSetData.Item(6).Index = 6
        InitializeNetshRoutingIPSetData.Item(6).SubCommandsCollection = InitializeNetshRoutingIPSetMulticastScopeData()

        ' Help has no FullName and no child collection. It uses the keyword ? rather than the /?
        ' of the leaf help entries, sits at position 6 and is flagged to run on double-click
        ' instead of opening a further level.
        InitializeNetshRoutingIPSetData.Item(7).DisplayName = "Help"
        InitializeNetshRoutingIPSetData.Item(7).Switch = "?"
        InitializeNetshRoutingIPSetData.Item(7).SyntaxPosition = 6
        InitializeNetshRoutingIPSetData.Item(7).Index = 7
        InitializeNetshRoutingIPSetData.Item(7).ExecuteOnDBLClick = True

        ' Placed in slot 8 after Help, so array order, which Index records, is not the order of
        ' the keywords.
        InitializeNetshRoutingIPSetData.Item(8).DisplayName = "Update routes"
        InitializeNetshRoutingIPSetData.Item(8).FullName = "Update the routing information for the specified interface"
        InitializeNetshRoutingIPSetData.Item(8).Switch = "updateroutes"
        InitializeNetshRoutingIPSetData.Item(8).SyntaxPosition = 5
        InitializeNetshRoutingIPSetData.Item(8).Index = 8
        InitializeNetshRoutingIPSetData.Item(8).SubCommandsCollection = InitializeNetshRoutingIPSetUpdateRoutesData()

    End Function

End Module
