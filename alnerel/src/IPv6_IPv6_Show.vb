''' <summary>
''' Builds the "Netsh IPv6 Show" level of the shared NetCommandsVirtualListviewTrEE_ tree: it sizes
''' the sub-command array found at Item(ParentIndeX_), then child 8, child 6, child 10, and fills
''' its 27 entries in place. Each entry gets a label, an optional long name, the netsh switch word,
''' a syntax position and its own slot number, plus flags for double-click execution or leaf status.
''' Deeper levels are attached in one of two ways. Some entries receive a collection returned by a
''' builder function. For others, a routine that takes ParentIndeX_ is called right after the entry
''' is filled, so that routine can walk the same path in the global tree itself.
''' </summary>
Module IPv6_IPv6_Show

    ''' <summary>
    ''' Works by side effect on the global tree; ParentIndeX_ picks the top-level node, and the
    ''' fixed child indices 8, 6 and 10 below it must already exist or every access here fails.
    ''' </summary>
    Public Function InitializeNetshInterfaceIPv6IPv6ShowData(ByVal ParentIndeX_ As Integer) As MyCommandItemCollection

        ' ReDim without Preserve allocates a fresh 0 to 26 array, so anything previously stored at
        ' this level is discarded before the entries below are written.
        ReDim NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(0 To 26)
        ' Count is kept separately from the array length and has to equal the upper bound plus
        ' one, 26 + 1 = 27; adding an entry means raising both the ReDim bound and this value.
        NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Count = 27
        ' This is set on the collection as a whole, not on any single entry.
        NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.ExtractDataOfSelectedItemOnly = True
        ' The value -1 lies outside slots 0 to 26, so at start it refers to none of the entries
        ' below.
        NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        ' One label for the whole collection; the individual entries carry their own DisplayName
        ' and FullName.
        NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.ParentName = "Netsh IPv6 Show"

        'Address
        With NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(0)
            ' DisplayName is the short label, FullName the longer description, and Switch the
            ' literal word passed to netsh; only Switch feeds the command text.
            .DisplayName = "Addresses"
            .FullName = "Current IP Addresses"
            .Switch = "address"
            ' Every entry at this level uses SyntaxPosition 6, because all 27 are siblings that
            ' fill the same place in the command.
            .SyntaxPosition = 6
            ' Index repeats the array slot number, and each entry below follows the same pattern,
            ' so moving an entry means changing both the Item(n) in its With and its Index.
            .Index = 0
            .ExecuteOnDBLClick = True
        End With
        ' Called after End With so that slot 0's own fields are already set; the routine gets only
        ' ParentIndeX_ and has to reach this entry through the same fixed path.
        InitializeNetshInterfaceIPv6IPv6ShowAddressData(ParentIndeX_)

        'Bind cache entries
        With NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(1)
            .DisplayName = "Bind cache entr"
            .FullName = "Binding Cache Entries"
            .Switch = "bindingcacheentries"
            .SyntaxPosition = 6
            .Index = 1
            .ExecuteOnDBLClick = True
            ' Marked as a leaf and given no sub-collection, unlike the entries that get children.
            .IsLeaf = True
        End With

        'Destination cache
        With NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(2)
            .DisplayName = "Dest cache"
            .FullName = "Destination Cache Entries"
            .Switch = "destinationcache"
            .SyntaxPosition = 6
            .Index = 2
            .ExecuteOnDBLClick = True
            ' Here the children come from a builder's return value, assigned straight onto the
            ' entry, rather than from a routine that takes the parent index.
            .SubCommandsCollection = InitializeNetshInterfaceIPv6IPv6ShowDestinationCacheData()
        End With

        'DNS servers
        With NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(3)
            .DisplayName = "DNS servers"
            .FullName = "DNS Server Addresses"
            .Switch = "dns"
            .SyntaxPosition = 6
            .Index = 3
            .ExecuteOnDBLClick = True
        End With
        ' Like slot 0, the DNS children are filled by a routine that reaches into the tree by
        ' ParentIndeX_ after this entry is set.
        InitializeNetshInterfaceIPv6IPv6ShowDNSData(ParentIndeX_)

        'Global
        With NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(4)
            .DisplayName = "Global"
            .FullName = "Global Configuration"
            .Switch = "global"
            .SyntaxPosition = 6
            .Index = 4
            .ExecuteOnDBLClick = True
        End With
        InitializeNetshInterfaceIPv6IPv6ShowGlobalData(ParentIndeX_)

        'Interface
        With NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(5)
            .DisplayName = "Interfaces"
            .FullName = "Interface Parameters"
            .Switch = "interface"
            .SyntaxPosition = 6
            .Index = 5
            .ExecuteOnDBLClick = True
            .SubCommandsCollection = initializeNetshInterfaceIPv6IPv6ShowInterfaceData()
        End With

        'Joins
        With NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(6)
            .DisplayName = "Joins"
            .FullName = "Multicast Groups Joined"
            .Switch = "joins"
            .SyntaxPosition = 6
            .Index = 6
            .ExecuteOnDBLClick = True
        End With
        InitializeNetshInterfaceIPv6IPv6ShowJoinsData(ParentIndeX_)

        'Mobility
        With NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(7)
            ' No FullName is assigned here, and the same is true of State, Help and Locality;
            ' those entries carry only the short label.
            .DisplayName = "Mobility"
            .Switch = "mobility"
            .SyntaxPosition = 6
            .Index = 7
            .ExecuteOnDBLClick = True
        End With
        InitializeNetshInterfaceIPv6IPv6ShowMobilityData(ParentIndeX_)

        'Neighbors
        With NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(8)
            .DisplayName = "Neighbors"
            .FullName = "Neighbor Cache Entries"
            .Switch = "neighbors"
            .SyntaxPosition = 6
            .Index = 8
            .ExecuteOnDBLClick = True
            .SubCommandsCollection = InitializeNetshInterfaceIPv6IPv6ShowNeighborsData()
        End With

        'Prefix policy
        With NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(9)
            .DisplayName = "Prefix policy"
            .FullName = "Prefix Policy Entries"
            .Switch = "prefixpolicy"
            .SyntaxPosition = 6
            .Index = 9
            .ExecuteOnDBLClick = True
            .SubCommandsCollection = InitializeNetshInterfaceIPv6IPv6ShowPrefixPolicyData()
        End With

        'Privacy
        With NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(10)
            .DisplayName = "Privacy"
            .FullName = "Privacy Configuration"
            .Switch = "privacy"
            .SyntaxPosition = 6
            .Index = 10
            .ExecuteOnDBLClick = True
        End With
        InitializeNetshInterfaceIPv6IPv6ShowPrivacyData(ParentIndeX_)

        'Routes
        With NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(11)
            .DisplayName = "Routes"
            .FullName = "Route Table Entries"
            .Switch = "route"
            .SyntaxPosition = 6
            .Index = 11
            .ExecuteOnDBLClick = True
        End With
        ' Routes uses the switch word "route" even though its label is plural, so the Switch
        ' value, not the label, must match what netsh accepts.
        InitializeNetshInterfaceIPv6IPv6ShowRoutesData(ParentIndeX_)

        'Site prefixes
        With NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(12)
            .DisplayName = "Site prefixes"
            .FullName = "Site Prefix Table Entries"
            .Switch = "siteprefixes"
            .SyntaxPosition = 6
            .Index = 12
            .ExecuteOnDBLClick = True
        End With

        'State
        With NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(13)
            .DisplayName = "State"
            .Switch = "state"
            .SyntaxPosition = 6
            .Index = 13
            .ExecuteOnDBLClick = True
            ' The second of the two entries at this level with IsLeaf set; the other is slot 1.
            .IsLeaf = True
        End With

        'Help
        With NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(14)
            .DisplayName = "Help"
            ' The switch is the single character "?", not a word.
            .Switch = "?"
            .SyntaxPosition = 6
            .Index = 14
            .ExecuteOnDBLClick = True
        End With

        'IP statistics
        With NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(15)
            .DisplayName = "IP statistics"
            .FullName = "IP Statistics"
            .Switch = "ipstats"
            .SyntaxPosition = 6
            .Index = 15
            .ExecuteOnDBLClick = True
            ' The same builder is also called for slots 21 and 23, so the IP, TCP and UDP
            ' statistics entries get their sub-collections from one function.
            .SubCommandsCollection = InitializeNetshInterfaceIPv6IPv6ShowIPStatsData()
        End With

        'Compartments
        With NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(16)
            .DisplayName = "Compartments"
            .FullName = "Compartment Parameters"
            .Switch = "compartments"
            .SyntaxPosition = 6
            .Index = 16
            .ExecuteOnDBLClick = True
            .SubCommandsCollection = InitializeNetshInterfaceIPv6IPv6ShowCompartmentsData()
        End With

        'Dyn port range
        With NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(17)
            ' ExecuteOnDBLClick is not set for this entry or for slot 25; every other entry at
            ' this level sets it to True.
            .DisplayName = "Dyn port range"
            .FullName = "Dynamic Port Range Configuration"
            .Switch = "dynamicportrange"
            .SyntaxPosition = 6
            .Index = 17
            .SubCommandsCollection = InitializeNetshInterfaceIPv6IPv6ShowDynPortRangeData()
        End With

        'Offload
        With NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(18)
            .DisplayName = "Offload"
            .FullName = "Offload Information"
            .Switch = "offload"
            .SyntaxPosition = 6
            .Index = 18
            .ExecuteOnDBLClick = True
            .SubCommandsCollection = InitializeNetshInterfaceIPv6IPv6ShowOffloadData()
        End With

        'Potential routers
        With NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(19)
            .DisplayName = "Potential routers"
            .FullName = "Potential Routers"
            .Switch = "potentialrouters"
            .SyntaxPosition = 6
            .Index = 19
            .ExecuteOnDBLClick = True
            .SubCommandsCollection = InitializeNetshInterfaceIPv6IPv6ShowPotentialRoutersData()
        End With

        'Sub-interfaces
        With NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(20)
            .DisplayName = "Sub-interfaces"
            .FullName = "Sub-interface Parameters"
            .Switch = "subinterfaces"
            .SyntaxPosition = 6
            .Index = 20
            .ExecuteOnDBLClick = True
            .SubCommandsCollection = InitializeNetshInterfaceIPv6IPv6ShowSubInterfacesData()
        End With

        'TCP statistics
        With NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(21)
            .DisplayName = "TCP statistics"
            .FullName = "TCP Statistics"
            .Switch = "tcpstats"
            .SyntaxPosition = 6
            .Index = 21
            .ExecuteOnDBLClick = True
            ' TCP statistics reuses the IP statistics builder rather than a TCP-specific one.
            .SubCommandsCollection = InitializeNetshInterfaceIPv6IPv6ShowIPStatsData()
        End With

        'Teredo
        With NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(22)
            .DisplayName = "Teredo"
            .FullName = "Teredo State"
            .Switch = "teredo"
            .SyntaxPosition = 6
            .Index = 22
            .ExecuteOnDBLClick = True
        End With

        'UDP statistics
        With NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(23)
            .DisplayName = "UDP statistics"
            .FullName = "UDP Statistics"
            .Switch = "udpstats"
            .SyntaxPosition = 6
            .Index = 23
            .ExecuteOnDBLClick = True
            ' UDP statistics also takes the IP statistics builder's result, like slots 15 and 21.
            .SubCommandsCollection = InitializeNetshInterfaceIPv6IPv6ShowIPStatsData()
        End With

        'Prefix policies
        With NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(24)
            ' Slots 9 and 24 share FullName "Prefix Policy Entries" and the same builder, and
            ' differ only in label and switch word ("prefixpolicy" against "prefixpolicies").
            .DisplayName = "Prefix policies"
            .FullName = "Prefix Policy Entries"
            .Switch = "prefixpolicies"
            .SyntaxPosition = 6
            .Index = 24
            .ExecuteOnDBLClick = True
            .SubCommandsCollection = InitializeNetshInterfaceIPv6IPv6ShowPrefixPolicyData()
        End With

        'excl port range
        With NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(25)
            .DisplayName = "excl port range"
            .FullName = "Excluded port range"
            .Switch = "excludedportrange"
            .SyntaxPosition = 6
            .Index = 25
            ' The builder name is spelled "Rnage"; a call to it has to use that exact spelling.
            .SubCommandsCollection = InitializeNetshInterfaceIPv6IPv6ShowExcludedPortRnageData()
        End With

        'Locality
        With NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(26)
            ' The last slot, 26, matches the ReDim upper bound and Count - 1, so it closes the
            ' array with nothing left unfilled.
            .DisplayName = "Locality"
            .Switch = "locality"
            .SyntaxPosition = 6
            .Index = 26
            .ExecuteOnDBLClick = True
        End With

    End Function

End Module
