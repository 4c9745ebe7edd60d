''' <summary>
''' Builds the menu of eight entries offered under the routing IP "add" step. Each entry carries a
''' display label, the word it adds to the command and a sub-collection produced by another builder
''' function. The Interface entry's sub-collection comes from
''' InitializeNetshRoutingIPAddInterfaceData, whose items take the positions that follow this level.
''' The last entry is a help leaf with no sub-collection. The whole tree is rebuilt on every call,
''' because each entry calls its builder as it is filled in.
''' </summary>
Module Routing_IP_Add

    ''''''''''''''''''''''''''''''''''''''''''
    Function InitializeNetshRoutingIPAddData() As MyCommandItemCollection
        ''''''''''''''''''''''''''''''''''''''''''
        Dim TmpCommandItemCollection As MyCommandItemCollection

        ' An upper bound of 7 gives eight slots, 0 to 7. Count on the next line and the Index
        ' values must match it, so adding an entry means raising all three together.
        ReDim TmpCommandItemCollection.Item(7)

        TmpCommandItemCollection.Count = 8
        TmpCommandItemCollection.ExtractDataOfSelectedItemOnly = True
        ' A value of -1 lies outside the valid range 0 to 7, so the collection starts with no
        ' entry chosen.
        TmpCommandItemCollection.CurrentlySelectedItemIndex = -1

        ' All eight entries share SyntaxPosition 5. The interface sub-collection's items use 6, 7
        ' and 17, so when text is ordered by position their words come after the switch chosen
        ' here.
        TmpCommandItemCollection.Item(0).DisplayName = "Boundary"
        TmpCommandItemCollection.Item(0).FullName = "Multicast Scope Boundary "
        TmpCommandItemCollection.Item(0).Switch = "boundary"
        TmpCommandItemCollection.Item(0).SyntaxPosition = 5
        ' Index repeats the array slot number, so it has to be kept equal to the slot if entries
        ' are reordered.
        TmpCommandItemCollection.Item(0).Index = 0 ' Record index for this command
        ' The sub-collection is built here, at the moment this entry is filled, rather than later
        ' on demand.
        TmpCommandItemCollection.Item(0).SubCommandsCollection = alnerel.InitializeNetshRoutingIPAddBoundaryData


        TmpCommandItemCollection.Item(1).DisplayName = "Filter"
        TmpCommandItemCollection.Item(1).FullName = "Packet Filter"
        TmpCommandItemCollection.Item(1).Switch = "filter"
        TmpCommandItemCollection.Item(1).SyntaxPosition = 5
        TmpCommandItemCollection.Item(1).Index = 1 ' Record index for this command
        TmpCommandItemCollection.Item(1).SubCommandsCollection = alnerel.InitializeNetshRoutingIPAddFilterData


        TmpCommandItemCollection.Item(2).DisplayName = "Interface"
        TmpCommandItemCollection.Item(2).FullName = "IP Forwarding for an Interface"
        TmpCommandItemCollection.Item(2).Switch = "interface"
        TmpCommandItemCollection.Item(2).SyntaxPosition = 5
        TmpCommandItemCollection.Item(2).Index = 2 ' Record index for this command
        TmpCommandItemCollection.Item(2).SubCommandsCollection = alnerel.InitializeNetshRoutingIPAddInterfaceData


        TmpCommandItemCollection.Item(3).DisplayName = "Persistent route"
        TmpCommandItemCollection.Item(3).FullName = "Persistent Static Route"
        TmpCommandItemCollection.Item(3).Switch = "persistentroute"
        TmpCommandItemCollection.Item(3).SyntaxPosition = 5
        TmpCommandItemCollection.Item(3).Index = 3 ' Record index for this command
        TmpCommandItemCollection.Item(3).SubCommandsCollection = alnerel.InitializeNetshRoutingIPAddPersistentRouteData


        TmpCommandItemCollection.Item(4).DisplayName = "Pref for protocol"
        TmpCommandItemCollection.Item(4).FullName = "Preference Level of a Specified Routing Protocol"
        TmpCommandItemCollection.Item(4).Switch = "preferenceforprotocol"
        TmpCommandItemCollection.Item(4).SyntaxPosition = 5
        TmpCommandItemCollection.Item(4).Index = 4 ' Record index for this command
        TmpCommandItemCollection.Item(4).SubCommandsCollection = alnerel.InitializeNetshRoutingIPAddPreferenceForProtocolData


        TmpCommandItemCollection.Item(5).DisplayName = "RTM route"
        TmpCommandItemCollection.Item(5).FullName = "Non-Persistent Network Management Route or Next Hop Count"
        TmpCommandItemCollection.Item(5).Switch = "rtmroute"
        TmpCommandItemCollection.Item(5).SyntaxPosition = 5
        TmpCommandItemCollection.Item(5).Index = 5 ' Record index for this command
        ' The builder's name is used exactly as it is declared, while the switch it supplies is
        ' "rtmroute".
        TmpCommandItemCollection.Item(5).SubCommandsCollection = alnerel.InitializeNetshRoutingIPAddNonPersitentRouteData


        ' Unlike entries 0 to 5, this entry and the help entry below have no FullName set.
        TmpCommandItemCollection.Item(6).DisplayName = "Multicast scope"
        TmpCommandItemCollection.Item(6).Switch = "scope"
        TmpCommandItemCollection.Item(6).SyntaxPosition = 5
        TmpCommandItemCollection.Item(6).Index = 6 ' Record index for this command
        TmpCommandItemCollection.Item(6).SubCommandsCollection = alnerel.InitializeNetshRoutingIPAddMulticastScopeData


        ' Help is given no SubCommandsCollection, so it is a leaf. ExecuteOnDBLClick lets it run
        ' directly instead of opening a deeper level.
        TmpCommandItemCollection.Item(7).DisplayName = "Help"
        TmpCommandItemCollection.Item(7).Switch = "help"
        TmpCommandItemCollection.Item(7).SyntaxPosition = 5
        TmpCommandItemCollection.Item(7).Index = 7 ' Record index for this command
        TmpCommandItemCollection.Item(7).ExecuteOnDBLClick = True

        Return TmpCommandItemCollection

    End Function
End Module
