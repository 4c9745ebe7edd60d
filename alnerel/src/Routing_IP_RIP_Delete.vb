''' <summary>
''' Builds the menu for the RIP delete command. It has five subcommand entries, and each one carries
''' the option collection returned by its own leaf builder. A sixth entry is help. Every entry sits
''' at syntax position 6, one before the leaf options, which start at 7 through SyntaxModifier. Each
''' leaf builder runs when this function is called, so one call builds the whole delete subtree.
''' </summary>
Friend Module Routing_IP_RIP_Delete
    Public Function InitializeNetshRoutingIPRIPDeleteData() As MyCommandItemCollection

        With InitializeNetshRoutingIPRIPDeleteData

            ' ReDim .Item(5) makes slots 0 through 5, six in all, which matches the Count of 6 set
            ' next. If an entry is added, the bound and the count must both grow.
            ReDim .Item(5)

            .Count = 6
            ' This is True only at this level. Every leaf collection linked below sets it to
            ' False.
            .ExtractDataOfSelectedItemOnly = True
            ' -1 lies outside the 0 to 5 index range, so the menu starts with no entry selected.
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh Routing IP RIP Delete"

            .Item(0).DisplayName = "Accept filter"
            .Item(0).FullName = "acceptance filter for routes received on an interface"
            .Item(0).Switch = "acceptfilter"
            ' Position 6 is one less than SyntaxModifier, so this subcommand word comes just
            ' before the leaf's first option at 7.
            .Item(0).SyntaxPosition = 6
            .Item(0).Index = 0
            .Item(0).SubCommandsCollection = Routing_IP_RIP_Delete_AcceptFilter.InitializeNetshRoutingIPRIPDeleteAcceptFilterData()

            .Item(1).DisplayName = "Announce filter"
            .Item(1).FullName = "filter for routes announced on an interface"
            .Item(1).Switch = "announcefilter"
            .Item(1).SyntaxPosition = 6
            .Item(1).Index = 1
            .Item(1).SubCommandsCollection = Routing_IP_RIP_Delete_AnnounceFilter.InitializeNetshRoutingIPRIPDeleteAnnounceFilterData()

            .Item(2).DisplayName = "Interface"
            .Item(2).FullName = "remove RIP from a specified interface"
            .Item(2).Switch = "interface"
            .Item(2).SyntaxPosition = 6
            .Item(2).Index = 2
            .Item(2).SubCommandsCollection = Routing_IP_RIP_Delete_Interface.InitializeNetshRoutingIPRIPDeleteInterfaceData()

            .Item(3).DisplayName = "Neighbor"
            .Item(3).FullName = "RIP neighbor"
            .Item(3).Switch = "neighbor"
            .Item(3).SyntaxPosition = 6
            .Item(3).Index = 3
            .Item(3).SubCommandsCollection = Routing_IP_RIP_Delete_Neighbor.InitializeNetshRoutingIPRIPDeleteNeighborData()

            .Item(4).DisplayName = "Peer filter"
            .Item(4).FullName = "filter for an accepted peer server"
            .Item(4).Switch = "peerfilter"
            .Item(4).SyntaxPosition = 6
            .Item(4).Index = 4
            .Item(4).SubCommandsCollection = Routing_IP_RIP_Delete_PeerFilter.InitializeNetshRoutingIPRIPDeletePeerFilterData()

            ' Help has no SubCommandsCollection, and its switch is the literal "?" rather than
            ' HelpItemSwitch. It is the only entry here that sets ExecuteOnDBLClick.
            .Item(5).DisplayName = "Help"
            .Item(5).Switch = "?"
            .Item(5).SyntaxPosition = 6
            .Item(5).Index = 5
            .Item(5).ExecuteOnDBLClick = True

        End With
    End Function
End Module
