''' <summary>
''' Builds the eight-entry menu under the RIP show command: flags, global, global stats, interface
''' binding, interface stats, interface, neighbor and help. Six of the branch entries get their
''' child parameter collections from the initializers in the neighboring files, called while this
''' menu is built; global gets none. Every entry is marked to run on double-click, sits at
''' SyntaxPosition 6 and has Index equal to its slot. IsLeaf is set on flags, global, global stats
''' and interface, and left unset on binding, interface stats, neighbor and help.
''' </summary>
Module Routing_IP_RIP_Show

    Public Function InitializeNetshRoutingIPRIPShowData() As MyCommandItemCollection

        ' ReDim Item(7) gives slots 0 to 7, matching Count 8; here the bound is written before
        ' Count as a literal, so both numbers must change together.
        ReDim Initializenetshroutingipripshowdata.Item(7)
        Initializenetshroutingipripshowdata.Count = 8
        Initializenetshroutingipripshowdata.ExtractDataOfSelectedItemOnly = True
        ' -1 marks no selection among slots 0 to 7.
        Initializenetshroutingipripshowdata.CurrentlySelectedItemIndex = -1
        Initializenetshroutingipripshowdata.ParentName = "Netsh Routing IP RIP Show"

        Initializenetshroutingipripshowdata.Item(0).DisplayName = "Flags"
        Initializenetshroutingipripshowdata.Item(0).FullName = "RIP-related flags for a specified interface"
        Initializenetshroutingipripshowdata.Item(0).Switch = "flags"
        Initializenetshroutingipripshowdata.Item(0).SyntaxPosition = 6
        Initializenetshroutingipripshowdata.Item(0).Index = 0
        Initializenetshroutingipripshowdata.Item(0).ExecuteOnDBLClick = True
        ' Flags is marked IsLeaf and is also given a child collection holding the interface name
        ' and help entries.
        Initializenetshroutingipripshowdata.Item(0).IsLeaf = True
        Initializenetshroutingipripshowdata.Item(0).SubCommandsCollection = InitializeNetshRoutingIPRIPShowFlagsData()

        Initializenetshroutingipripshowdata.Item(1).DisplayName = "Global"
        Initializenetshroutingipripshowdata.Item(1).FullName = "global RIP parameters"
        Initializenetshroutingipripshowdata.Item(1).Switch = "global"
        Initializenetshroutingipripshowdata.Item(1).SyntaxPosition = 6
        Initializenetshroutingipripshowdata.Item(1).Index = 1
        Initializenetshroutingipripshowdata.Item(1).ExecuteOnDBLClick = True
        ' Global is the only entry here without a child collection, so it offers nothing beyond
        ' its own switch.
        Initializenetshroutingipripshowdata.Item(1).IsLeaf = True

        Initializenetshroutingipripshowdata.Item(2).DisplayName = "Global stats"
        Initializenetshroutingipripshowdata.Item(2).FullName = "RIP global statistics"
        Initializenetshroutingipripshowdata.Item(2).Switch = "globalstats"
        Initializenetshroutingipripshowdata.Item(2).SyntaxPosition = 6
        Initializenetshroutingipripshowdata.Item(2).Index = 2
        Initializenetshroutingipripshowdata.Item(2).ExecuteOnDBLClick = True
        Initializenetshroutingipripshowdata.Item(2).IsLeaf = True
        ' The global stats child collection offers a refresh rate and help.
        Initializenetshroutingipripshowdata.Item(2).SubCommandsCollection = InitializeNetshRoutingIPRIPShowGlobalStatsData()

        Initializenetshroutingipripshowdata.Item(3).DisplayName = "IF binding"
        Initializenetshroutingipripshowdata.Item(3).FullName = "RIP interface IP address binding"
        Initializenetshroutingipripshowdata.Item(3).Switch = "ifbinding"
        Initializenetshroutingipripshowdata.Item(3).SyntaxPosition = 6
        Initializenetshroutingipripshowdata.Item(3).Index = 3
        Initializenetshroutingipripshowdata.Item(3).ExecuteOnDBLClick = True
        ' Binding, interface stats and neighbor leave IsLeaf unset while still running on
        ' double-click; each of their child collections offers index and refresh-rate fields.
        Initializenetshroutingipripshowdata.Item(3).SubCommandsCollection = InitializeNetshRoutingIPRIPShowIFBindingData()

        Initializenetshroutingipripshowdata.Item(4).DisplayName = "IF stats"
        Initializenetshroutingipripshowdata.Item(4).FullName = "RIP statistics for a specified interface"
        Initializenetshroutingipripshowdata.Item(4).Switch = "ifstats"
        Initializenetshroutingipripshowdata.Item(4).SyntaxPosition = 6
        Initializenetshroutingipripshowdata.Item(4).Index = 4
        Initializenetshroutingipripshowdata.Item(4).ExecuteOnDBLClick = True
        Initializenetshroutingipripshowdata.Item(4).SubCommandsCollection = InitializeNetshRoutingIPRIPShowIFStatsData()

        Initializenetshroutingipripshowdata.Item(5).DisplayName = "Interface"
        Initializenetshroutingipripshowdata.Item(5).FullName = "RIP configuration for the specified interface"
        Initializenetshroutingipripshowdata.Item(5).Switch = "interface"
        Initializenetshroutingipripshowdata.Item(5).SyntaxPosition = 6
        Initializenetshroutingipripshowdata.Item(5).Index = 5
        Initializenetshroutingipripshowdata.Item(5).ExecuteOnDBLClick = True
        Initializenetshroutingipripshowdata.Item(5).IsLeaf = True
        ' The interface child collection carries the same shared name field as the flags one.
        Initializenetshroutingipripshowdata.Item(5).SubCommandsCollection = InitializeNetshRoutingIPRIPShowInterfaceData()

        Initializenetshroutingipripshowdata.Item(6).DisplayName = "Neighbor"
        Initializenetshroutingipripshowdata.Item(6).FullName = "RIP peer statistics"
        Initializenetshroutingipripshowdata.Item(6).Switch = "neighbor"
        Initializenetshroutingipripshowdata.Item(6).SyntaxPosition = 6
        Initializenetshroutingipripshowdata.Item(6).Index = 6
        Initializenetshroutingipripshowdata.Item(6).ExecuteOnDBLClick = True
        Initializenetshroutingipripshowdata.Item(6).SubCommandsCollection = InitializeNetshRoutingIPRIPShowNeighborData()

        Initializenetshroutingipripshowdata.Item(7).DisplayName = "Help"
        Initializenetshroutingipripshowdata.Item(7).Switch = "?"
        Initializenetshroutingipripshowdata.Item(7).SyntaxPosition = 6
        Initializenetshroutingipripshowdata.Item(7).Index = 7
        ' Help has no FullName and no child collection, and uses '?' rather than the '/?' of the
        ' parameter-level help entries.
        Initializenetshroutingipripshowdata.Item(7).ExecuteOnDBLClick = True

        Return Initializenetshroutingipripshowdata

    End Function

End Module
