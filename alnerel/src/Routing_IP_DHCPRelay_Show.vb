''' <summary>
''' Builds the menu under netsh routing ip dhcprelay show: global, interface, ifconfig, ifbinding,
''' ifstats and help. Interface, ifconfig, ifbinding and ifstats call their matching
''' Initialize...Data functions while this collection is being built. Global gets no parameter list
''' here and, like the three if... entries and help, is flagged to run on double-click.
''' </summary>
Module Routing_IP_DHCPRelay_Show

    Function InitializeNetshRoutingIPDHCPRelayShowData() As MyCommandItemCollection
        With InitializeNetshRoutingIPDHCPRelayShowData

            '        netsh routing ip dhcprelay show global ...
            '        netsh routing ip dhcprelay show interface ...
            '        netsh routing ip dhcprelay show ifconfig ...
            '        netsh routing ip dhcprelay show ifbinding ...
            '        netsh routing ip dhcprelay show ifstats ...

            ReDim .Item(5)
            ' ReDim .Item(5) yields six slots, 0 to 5, so Count is 6.
            .Count = 6
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh Routing IP Relay Show"

            .Item(0).DisplayName = "Global"
            .Item(0).FullName = "Global Parameters for DHCP Relay Agent Configuration"
            .Item(0).Switch = "global"
            .Item(0).SyntaxPosition = 6
            .Item(0).Index = 0
            .Item(0).ExecuteOnDBLClick = True
            .Item(0).IsLeaf = True


            .Item(1).DisplayName = "Interface"
            .Item(1).FullName = "DHCP Relay Agent Configuration on an Interface"
            .Item(1).Switch = "interface"
            .Item(1).SyntaxPosition = 6
            .Item(1).Index = 1
            .Item(1).SubCommandsCollection = InitializeNetshRoutingIPDHCPRelayShowInterfaceData()

            .Item(2).DisplayName = "Interface config"
            .Item(2).FullName = "DHCP Relay Agent Configuration Information"
            ' The Switch keyword, not the display name, is the word that matches the syntax
            ' comment above.
            .Item(2).Switch = "ifconfig"
            .Item(2).SyntaxPosition = 6
            .Item(2).Index = 2
            .Item(2).ExecuteOnDBLClick = True
            ' Ifconfig, ifbinding and ifstats are each flagged as both leaf and double-click
            ' items, yet each also gets a parameter list holding index=, rr= and help.
            .Item(2).IsLeaf = True
            .Item(2).SubCommandsCollection = InitializeNetshRoutingIPDHCPRelayShowInterfaceConfigData()

            .Item(3).DisplayName = "Interface binding"
            .Item(3).FullName = "IP Address Bindings for the Specified Interface"
            .Item(3).Switch = "ifbinding"
            .Item(3).SyntaxPosition = 6
            .Item(3).Index = 3
            .Item(3).ExecuteOnDBLClick = True
            .Item(3).IsLeaf = True
            .Item(3).SubCommandsCollection = InitializeNetshRoutingIPDHCPRelayShowInterfaceBindingData()


            .Item(4).DisplayName = "Interface stats"
            .Item(4).FullName = "DHCP Relay Agent Statistics for the Specified Interface"
            .Item(4).Switch = "ifstats"
            .Item(4).SyntaxPosition = 6
            .Item(4).Index = 4
            .Item(4).ExecuteOnDBLClick = True
            .Item(4).IsLeaf = True
            .Item(4).SubCommandsCollection = InitializeNetshRoutingIPDHCPRelayShowInterfaceStatsData()


            ' The help entry uses a bare ?, as in the other menus, and sits at the same position 6
            ' as its siblings.
            .Item(5).DisplayName = "Help"
            .Item(5).Switch = "?"
            .Item(5).SyntaxPosition = 6
            .Item(5).Index = 5
            .Item(5).ExecuteOnDBLClick = True

        End With
    End Function
End Module
