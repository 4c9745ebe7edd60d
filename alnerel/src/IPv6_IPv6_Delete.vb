''' <summary>
''' Builds the ten-entry subcommand list for the IPv6 delete node of the global command tree and
''' writes it in place, reaching the node from the entry at parentIndeX_ through child 8, then 6,
''' then 2. Each entry gets labels, a netsh switch and syntax position 6. Most entries then get
''' their own children, either by passing parentIndeX_ to a further initializer or by storing a
''' returned collection. Those parent levels must already exist, and the ReDim drops whatever this
''' node held before.
''' </summary>
Module IPv6_IPv6_Delete
    Public Function InitializeNetshInterfaceIPv6IPv6DeleteData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        
With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).SubCommandsCollection
' ReDim with upper bound 9 gives ten slots, indices 0 to 9, which is why Count is set to 10 on the
' next line; keep the two in step when adding an entry.
ReDim .Item(9)
.Count = 10
.ExtractDataOfSelectedItemOnly = True
' Starting at -1 leaves no entry selected when the list is first shown.
.CurrentlySelectedItemIndex = -1
.ParentName = "Netsh IPv6 Delete"
.Item(0).DisplayName = "Address"
.Item(0).FullName = "IP Address or Default Gateway"
.Item(0).Switch = "address"
.Item(0).SyntaxPosition = 6
.Item(0).Index = 0
InitializeNetshInterfaceIPv6IPv6DeleteAddressData(parentIndeX_)
.Item(1).DisplayName = "Dest cache"
.Item(1).FullName = "Destination Cache"
.Item(1).Switch = "destinationcache"
.Item(1).SyntaxPosition = 6
.Item(1).Index = 1
InitializeNetshInterfaceIPv6IPv6DeleteDestinationCacheData(parentIndeX_)
.Item(2).DisplayName = "DNS server"
.Item(2).FullName = "DNS Server Address"
.Item(2).Switch = "dns"
.Item(2).SyntaxPosition = 6
.Item(2).Index = 2
.Item(2).SubCommandsCollection = InitializeNetshInterfaceIPv6IPv6DeleteDNSData()
.Item(3).DisplayName = "Interface"
.Item(3).Switch = "interface"
.Item(3).SyntaxPosition = 6
.Item(3).Index = 3
InitializeNetshInterfaceIPv6IPv6DeleteInterfaceData(parentIndeX_)
.Item(4).DisplayName = "Neighbors"
.Item(4).FullName = "Neighbor Address"
.Item(4).Switch = "neighbors"
.Item(4).SyntaxPosition = 6
.Item(4).Index = 4
.Item(4).SubCommandsCollection = InitializeNetshInterfaceIPv6IPv6DeleteNeighborsData()
.Item(5).DisplayName = "Prefix policy"
.Item(5).FullName = "Prefix Policy Entry"
.Item(5).Switch = "prefixpolicy"
.Item(5).SyntaxPosition = 6
.Item(5).Index = 5
InitializeNetshInterfaceIPv6IPv6DeletePrefixPolicyData(parentIndeX_)
.Item(6).DisplayName = "Route"
.Item(6).FullName = "Route Over an Interface"
.Item(6).Switch = "route"
.Item(6).SyntaxPosition = 6
.Item(6).Index = 6
InitializeNetshInterfaceIPv6IPv6DeleteRouteData(parentIndeX_)
' Help sits at index 7, ahead of two later entries, so indices follow the listing order rather
' than putting help last.
.Item(7).DisplayName = "Help"
.Item(7).Switch = "?"
.Item(7).SyntaxPosition = 6
.Item(7).Index = 7
.Item(7).ExecuteOnDBLClick = True
.Item(8).DisplayName = "Potential router"
.Item(8).FullName = "Add Router to the Potential Router List"
.Item(8).Switch = "potentialrouter"
.Item(8).SyntaxPosition = 6
.Item(8).Index = 8
.Item(8).SubCommandsCollection = InitializeNetshInterfaceIPv6DeletePotentialRouterData()
.Item(9).DisplayName = "excl port range"
.Item(9).FullName = "Excluded port range"
.Item(9).Switch = "excludedportrange"
.Item(9).SyntaxPosition = 6
.Item(9).Index = 9
.Item(9).SubCommandsCollection = InitializeNetshInterfaceIPDeleteExcludedPortRangeData()
End With
    End Function
End Module
