''' <summary>
''' Fills the "add" node, child 1 of the IPv6 node (child 6 of child 8 of the tree entry at
''' parentIndeX_). Each of its ten entries is a separate subcommand.
''' </summary>
Module IPv6_IPv6_Add
    ''' <summary>
    ''' The tree entry at parentIndeX_ and the path down to the add node must already exist. This
    ''' replaces the add node's child array and fills it in place.
    ''' </summary>
    Public Function InitializeNetshInterfaceIPv6IPv6AddData(ByVal parentIndeX_ As Int32) As MyCommandItemCollection
        '-- Root keyword is "netsh interface IPv6". 
        '-- If Branch name is not assigned to current branch, its "netsh interface IPv6 ". 
        '-- So here, +add is prepended to form "netsh interface IPv6 add", as add branch is subbranch of IPv6, with all its arguments.

        '-- Declare and initiailize the branch main item "Add"

#Region "IPv6 Add"

        '-- At this point, SubCommandsCollection.Item[8].SubCommandsCollection.Item[6] = IPv6 root keyword and parameters.

        '-- Initialize the sub commands of "netsh interface IPv6 add" after this line
        '-- The sub branches of add: 6over4Tunnel, Address, DNS server, Prefix policy, Route, v6v4Tunnel, Neighbors, Help, Potential router, Excluded port range

        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item = New MyCommandItem(9) {}
        ' The array has upper bound 9, so it holds ten slots. Count must stay equal to that
        ' length, and every slot from 0 to 9 is filled below.
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Count = 10

        '-- Important Notes:
        '-- 1: Code generator uses this value to determine if a whole tree members will be extracted, or only the items of selected tree node. Value -1 means extract all items.
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.ExtractDataOfSelectedItemOnly = True
        ' -1 means no subcommand has been picked yet. The add entries are alternatives, so only
        ' the one the user selects is extracted.
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        '-- 2: Code generator uses the following value to determine the command tree node name. Value greater than -1 means get the item value whose index is equal to ParentNameIs_Index_OfItem_.
        '-- the first line is the name of the branch. Its "netsh Interface IPv6 Add"
        '-- This is current branch name
        '-- Format is netsh interface IPv6 Add

        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.ParentName = "Netsh IPv6 Add"

        '-- 3: The root command parameters ("netsh interface IPv6 add") have been programmed and programmed to SubCommandsCollection.Item(8).SubCommandsCollection.Item(6) (IPv6 root keyword)
        '-- Therefore, we must assign the following variabls the values of the member/leaf items or the current branch subbranches.

        '-- Initialize the param items of current branch, namely IPv6 Add subbranch: namely: 6over4Tunnel, Address, DNS server, Prefix policy, Route, v6v4Tunnel, Neighbors, Help, Potential router, Excluded port range

        '-- IPv6 Add 6over4Tunnel 
        With Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0)
            .DisplayName = "6 over 4 tunnel"

            .FullName = "6over4 Interface"
            .Switch = "6over4tunnel"

            ' This is the only add entry given an unsupported-OS marker, here for all Vista
            ' editions.
            .UnSupportedOSString = osKeyStringS_.WindowsVistaAllEditions
            ' All ten add entries take position 6 because they are alternatives for the same word
            ' after "add". Their own parameters start at 7.
            .SyntaxPosition = 6
            ' Index must equal the slot number. This entry's children are not assigned here: the
            ' 6over4tunnel initializer writes them into the tree itself through parentIndeX_.
            .Index = 0

            '-- Set the Checklist values of current branch "Netsh interface IPv6 Add 6over4tunnel" and its sub branches

            IPv6_IPv6_Add_6over4Tunnel.InitializeNetshInterfaceIPv6IPv6Add6over4TunnelData(parentIndeX_)
        End With

        '-- IPv6 Add Address 
        With Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1)
            .DisplayName = "Address"

            .FullName = "IP Address"
            .Switch = "address"

            .SyntaxPosition = 6
            .Index = 1
            ' Address, DNS, neighbors, potential router and excluded port range get their children
            ' as a returned collection assigned here. The others write into the tree themselves.
            .SubCommandsCollection = IPv6_IPv6_Add_Address.initializeNetshInterfaceIPv6IPv6AddAddressData()
        End With

        '-- IPv6 Add DNS Server 
        With Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2)
            .DisplayName = "DNS server"

            .FullName = "DNS Server Address"
            .Switch = "dns"

            .SyntaxPosition = 6
            .Index = 2
            .SubCommandsCollection = IPv6_IPv6_Add_DNS.InitializeNetshInterfaceIPv6IPv6AddDNSData()
        End With

        '-- IPv6 Add prefixpolicy
        '-- ----------------------------------------------------------------------
        With Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3)
            .DisplayName = "Prefix policy"

            .FullName = "Prefix Policy Entry"
            .Switch = "prefixpolicy"

            .SyntaxPosition = 6
            .Index = 3
            ' Prefix policy, route and v6v4tunnel fill their children through parentIndeX_, so
            ' this slot must already hold this entry when the call runs.
            IPv6_IPv6_Add_PrefixPolicy.InitializeNetshInterfaceIPv6IPv6AddPrefixPolicyData(parentIndeX_)
        End With

        '-- IPv6 Add Route
        '-- ----------------------------------------------------------------------
        With Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4)
            .DisplayName = "Route"

            .FullName = "Route Over an Interface"
            .Switch = "route"

            .SyntaxPosition = 6
            .Index = 4
            IPv6_IPv6_Add_Route.InitializeNetshInterfaceIPv6IPv6AddRouteData(parentIndeX_)
        End With

        '-- IPv6 Add v6v4Tunnel
        '-- ----------------------------------------------------------------------
        With Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5)
            .DisplayName = "V6 in v4 tunnel"

            .FullName = "IPv6-in-IPv4 Point-To-Point Tunnel"
            .Switch = "v6v4tunnel"

            .SyntaxPosition = 6
            .Index = 5
            IPv6_IPv6_Add_v6v4Tunnel.InitializeNetshInterfaceIPv6IPv6Addv6v4TunnelData(parentIndeX_)
        End With

        '-- IPv6 Add neighbors
        '-- ----------------------------------------------------------------------
        With Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(6)
            .DisplayName = "Neighbors"

            .FullName = "Neighbor Address"
            .Switch = "neighbors"

            .SyntaxPosition = 6
            .Index = 6
            .SubCommandsCollection = IPv6_Add_Neighbors.InitializeNetshInterfaceIPv6AddNeighborsData()
        End With

        '-- IPv6 Add help
        '-- ----------------------------------------------------------------------
        With Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(7)
            .DisplayName = "Help"
            .Switch = "?"
            .SyntaxPosition = 6
            .Index = 7
            ' Help has no children and no input. A double click runs "netsh interface ipv6 add ?"
            ' directly.
            .ExecuteOnDBLClick = True
        End With

        '-- IPv6 Add PotentialRouter
        '-- ----------------------------------------------------------------------
        With Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(8)
            .DisplayName = "Potential router"

            .FullName = "Add Router to the Potential Router List"
            .Switch = "potentialrouter"
            .SyntaxPosition = 6
            .Index = 8
            .SubCommandsCollection = IPv6_Add_PotentialRouter.InitializeNetshInterfaceIPv6AddPotentialRouterData()
        End With

        '-- IPv6 Add excludedportrange
        '-- ----------------------------------------------------------------------
        With Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(9)
            .DisplayName = "excl port range"

            .FullName = "Excluded port range"
            .Switch = "excludedportrange"

            .SyntaxPosition = 6
            .Index = 9
            ' Excluded port range reuses the parameter list built by the interface IP delete
            ' excludedportrange initializer, not one of its own.
            .SubCommandsCollection = Netsh_Interface_IP_Delete_ExcludedPortRange.InitializeNetshInterfaceIPDeleteExcludedPortRangeData()
        End With
#End Region
    End Function
End Module
