''' <summary>
''' Builds the menu under netsh routing ip dnsproxy set: global, interface and help. The global and
''' interface entries call their matching dnsproxy Initialize...Data functions while this collection
''' is being built, following the same layout as the dhcprelay set menu.
''' </summary>
Module Routing_IP_DNSProxy_Set

    Function InitializeNetshRoutingIPDNSProxySetData() As MyCommandItemCollection
        With InitializeNetshRoutingIPDNSProxySetData
            '    netsh routing ip dnsproxy set global ...
            '    netsh routing ip dnsproxy set interface ...

            ReDim .Item(2)
            ' ReDim .Item(2) makes three slots, so Count is 3.
            .Count = 3
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh Routing IP Relay Set"

            .Item(0).DisplayName = "Global"
            .Item(0).FullName = "Global DNS Proxy Parameters for All Routed Interfaces"
            .Item(0).Switch = "global"
            ' Position 6 is the word after set in netsh routing ip dnsproxy set global.
            .Item(0).SyntaxPosition = 6
            .Item(0).Index = 0
            .Item(0).SubCommandsCollection = InitializeNetshRoutingIPDNSProxySetGlobalData()

            .Item(1).DisplayName = "Interface"
            .Item(1).FullName = "Configure DNS Proxy Parameters for an Interface"
            .Item(1).Switch = "interface"
            .Item(1).SyntaxPosition = 6
            .Item(1).Index = 1
            .Item(1).SubCommandsCollection = InitializeNetshRoutingIPDNSProxySetInterfaceData()

            .Item(2).DisplayName = "Help"
            .Item(2).Switch = "?"
            .Item(2).SyntaxPosition = 6
            .Item(2).Index = 2
            .Item(2).ExecuteOnDBLClick = True

        End With
    End Function
End Module
