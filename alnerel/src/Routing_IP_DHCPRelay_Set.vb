''' <summary>
''' Builds the menu under netsh routing ip dhcprelay set, which offers global or interface plus
''' help, for the Set entry of the dhcprelay menu. Each choice gets its parameter list from its own
''' Initialize...Data function, called while this collection is being built.
''' </summary>
Module Routing_IP_DHCPRelay_Set


    Function InitializeNetshRoutingIPDHCPRelaySetData() As MyCommandItemCollection
        With InitializeNetshRoutingIPDHCPRelaySetData

            '      DHCP Relay Configuration Management Commands:
            '        netsh routing ip dhcprelay set global ...
            '        netsh routing ip dhcprelay set interface ...

            ReDim .Item(2)
            ' ReDim .Item(2) makes three slots, so Count is 3.
            .Count = 3
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh Routing IP Relay Set"

            .Item(0).DisplayName = "Global"
            .Item(0).FullName = "Global Parameters for DHCP Relay Agent Configuration"
            .Item(0).Switch = "global"
            ' Position 6 is the word after set in netsh routing ip dhcprelay set global.
            .Item(0).SyntaxPosition = 6
            .Item(0).Index = 0
            .Item(0).SubCommandsCollection = InitializeNetshRoutingIPDHCPRelaySetGlobalData()

            .Item(1).DisplayName = "Interface"
            .Item(1).FullName = "Update the DHCP Relay Agent Configuration on an Interface"
            .Item(1).Switch = "interface"
            .Item(1).SyntaxPosition = 6
            .Item(1).Index = 1
            .Item(1).SubCommandsCollection = InitializeNetshRoutingIPDHCPRelaySetInterfaceData()

            .Item(2).DisplayName = "Help"
            .Item(2).Switch = "?"
            .Item(2).SyntaxPosition = 6
            .Item(2).Index = 2
            .Item(2).ExecuteOnDBLClick = True

        End With
    End Function
End Module
