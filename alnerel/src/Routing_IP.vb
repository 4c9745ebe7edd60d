''' <summary>
''' Builds the top-level menu of sixteen sub-commands under "Netsh Routing IP". Each entry holds a
''' short label, a longer description, the switch text and its own slot number. Most entries get a
''' child collection from another module's initializer, so one call here builds the whole subtree at
''' once. The dump, reset and help entries have no child collection and are flagged to run on
''' double-click. The array is sized once up front and Count is set by hand, so adding or removing
''' an entry means changing the bound, Count and every later Index together.
''' </summary>
Module Routing_IP
    Public Function InitializeNetshRoutingIPData() As MyCommandItemCollection
        Dim cia As New MyCommandItemCollection()
        ' VB array bounds are upper bounds, so (15) gives sixteen slots, 0 through 15, which
        ' matches the Count of 16 set on the next line.
        cia.Item = New MyCommandItem(15) {}
        cia.Count = 16
        cia.ExtractDataOfSelectedItemOnly = True
        ' -1 lies outside the 0 to 15 range of the Index values, so no entry starts out selected.
        cia.CurrentlySelectedItemIndex = -1
        cia.ParentName = "Netsh Routing IP"

        cia.Item(0).DisplayName = "Add"
        cia.Item(0).FullName = "Add Configuration Entry"
        cia.Item(0).Switch = "add"
        ' Every entry in this menu uses the fixed position 4. The IPv6 builders instead take their
        ' positions from globalNextSyntaxPosition_.
        cia.Item(0).SyntaxPosition = 4
        ' Index is kept equal to the array slot, so reordering entries means changing both.
        cia.Item(0).Index = 0
        ' The child collection is built right here, so every nested initializer runs when this
        ' function is called rather than when the entry is opened.
        cia.Item(0).SubCommandsCollection = Routing_IP_Add.InitializeNetshRoutingIPAddData()

        cia.Item(1).DisplayName = "Auto DHCP"
        cia.Item(1).FullName = "DHCP Allocator Configuration"
        cia.Item(1).Switch = "Autodhcp"
        cia.Item(1).SyntaxPosition = 4
        cia.Item(1).Index = 1
        cia.Item(1).SubCommandsCollection = Routing_IP_AutoDHCP.InitializeNetshRoutingIPAutoDHCPData()

        cia.Item(2).DisplayName = "Delete"
        cia.Item(2).FullName = "Delete Configuration Entry"
        cia.Item(2).Switch = "delete"
        cia.Item(2).SyntaxPosition = 4
        cia.Item(2).Index = 2
        cia.Item(2).SubCommandsCollection = Routing_IP_Delete.InitializeNetshRoutingIPDeleteData()

        cia.Item(3).DisplayName = "DHCP relay"
        cia.Item(3).FullName = "DHCP Relay Agent Configuration"
        cia.Item(3).Switch = "relay"
        cia.Item(3).SyntaxPosition = 4
        cia.Item(3).Index = 3
        cia.Item(3).SubCommandsCollection = Routing_IP_DHCPRelay.InitializeNetshRoutingIPDHCPRelayData()

        cia.Item(4).DisplayName = "DNS proxy"
        cia.Item(4).FullName = "Domain Name System Proxy Configuration and the Routing Protocol Installation"
        cia.Item(4).Switch = "dnsproxy"
        cia.Item(4).SyntaxPosition = 4
        cia.Item(4).Index = 4
        cia.Item(4).SubCommandsCollection = Routing_IP_DNSProxy.InitializeNetshRoutingIPDNSProxyData()

        cia.Item(5).DisplayName = "Dump"
        cia.Item(5).FullName = "Display Configuration Script"
        cia.Item(5).Switch = "dump"
        cia.Item(5).SyntaxPosition = 4
        cia.Item(5).Index = 5
        ' Dump has no SubCommandsCollection, and ExecuteOnDBLClick lets it run as soon as it is
        ' double-clicked.
        cia.Item(5).ExecuteOnDBLClick = True

        cia.Item(6).DisplayName = "IGMP"
        cia.Item(6).FullName = "Internet Group Management Protocol Configuration "
        cia.Item(6).Switch = "igmp"
        cia.Item(6).SyntaxPosition = 4
        cia.Item(6).Index = 6
        cia.Item(6).SubCommandsCollection = Routing_IP_IGMP.InitializeNetshRoutingIPIGMPData()

        cia.Item(7).DisplayName = "NAT"
        cia.Item(7).FullName = "Network Address Translation Configuration"
        cia.Item(7).Switch = "nat"
        cia.Item(7).SyntaxPosition = 4
        cia.Item(7).Index = 7
        cia.Item(7).SubCommandsCollection = Routing_IP_NAT.InitializeNetshRoutingIPNATData()

        cia.Item(8).DisplayName = "OSPF"
        cia.Item(8).FullName = "Open Shortest Path First - Configuration"
        cia.Item(8).Switch = "ospf"
        cia.Item(8).SyntaxPosition = 4
        cia.Item(8).Index = 8
        cia.Item(8).SubCommandsCollection = Routing_IP_OSPF.InitializeNetshRoutingIPOSPFData()

        cia.Item(9).DisplayName = "Reset"
        cia.Item(9).FullName = "Reset IP routing to a Clean State"
        cia.Item(9).Switch = "reset"
        cia.Item(9).SyntaxPosition = 4
        cia.Item(9).Index = 9
        cia.Item(9).ExecuteOnDBLClick = True
        ' Reset is the only entry in this menu that is also marked IsLeaf; Dump and Help get
        ' ExecuteOnDBLClick without it.
        cia.Item(9).IsLeaf = True

        cia.Item(10).DisplayName = "RIP"
        cia.Item(10).FullName = "Routing Information Protocol Configuration "
        cia.Item(10).Switch = "rip"
        cia.Item(10).SyntaxPosition = 4
        cia.Item(10).Index = 10
        cia.Item(10).SubCommandsCollection = Routing_IP_RIP.InitializeNetshRoutingIPRIPData()

        cia.Item(11).DisplayName = "Router discovery"
        cia.Item(11).FullName = "Router Discovery Configuration"
        cia.Item(11).Switch = "routerdiscovery"
        cia.Item(11).SyntaxPosition = 4
        cia.Item(11).Index = 11
        cia.Item(11).SubCommandsCollection = Routing_IP_RouterDiscovery.InitializeNetshRoutingIPRouterDiscoveryData()

        cia.Item(12).DisplayName = "Set"
        cia.Item(12).FullName = "Set Configuration Entry"
        cia.Item(12).Switch = "set"
        cia.Item(12).SyntaxPosition = 4
        cia.Item(12).Index = 12
        cia.Item(12).SubCommandsCollection = Routing_IP_Set.InitializeNetshRoutingIPSetData()

        cia.Item(13).DisplayName = "Show"
        cia.Item(13).FullName = "Show Configuration Information"
        cia.Item(13).Switch = "show"
        cia.Item(13).SyntaxPosition = 4
        cia.Item(13).Index = 13
        cia.Item(13).SubCommandsCollection = Routing_IP_Show.InitializeNetshRoutingIPShowData()

        cia.Item(14).DisplayName = "Update"
        cia.Item(14).FullName = "Update Autostatic Routes"
        cia.Item(14).Switch = "update"
        cia.Item(14).SyntaxPosition = 4
        cia.Item(14).Index = 14
        cia.Item(14).SubCommandsCollection = Routing_IP_Update.InitializeNetshRoutingIPUpdateData()

        ' Help has no FullName and sends the switch "?".
        cia.Item(15).DisplayName = "Help"
        cia.Item(15).Switch = "?"
        cia.Item(15).SyntaxPosition = 4
        cia.Item(15).Index = 15
        cia.Item(15).ExecuteOnDBLClick = True

        ' The returned collection already contains every child collection built above.
        Return cia
    End Function
End Module
