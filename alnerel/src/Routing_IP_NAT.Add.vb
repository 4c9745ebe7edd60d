' Builds the menu of subcommands under netsh routing ip nat add: address mapping, address range,
' FTP, interface, port mapping and help. Each entry that has parameters gets its
' SubCommandsCollection by calling the matching child module's initializer, so building this menu
' also builds those child lists. ExtractDataOfSelectedItemOnly is True here, unlike the parameter
' lists it points to, which set it False.
Option Strict On
Option Explicit On

Module Routing_IP_NAT_Add
    Public Function InitializeNetshRoutingIPNATAddData() As MyCommandItemCollection
        With InitializeNetshRoutingIPNATAddData
            ' ReDim .Item(5) yields six slots, indexes 0 to 5, matching Count = 6.
            ReDim .Item(5)
            .Count = 6
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh Routing IP NAT Add"

            .Item(0).DisplayName = "Address mapping"
            .Item(0).FullName = "Add an IP address mapping to the Network Address Translation (NAT) address pool for the specified interface"
            .Item(0).Switch = "addressmapping"
            ' All six entries share syntax position 6, while the child parameter lists number
            ' their items from 7.
            .Item(0).SyntaxPosition = 6
            .Item(0).Index = 0
            ' In Visual Basic a function name used without parentheses is still a call, so the
            ' child collection is built here, at the moment this menu is built.
            .Item(0).SubCommandsCollection = Routing_IP_NAT_Add_AddressMapping.InitializeNetshRoutingIPNATAddAddressMappingData

            .Item(1).DisplayName = "Address range"
            .Item(1).FullName = "Add an address range to the Network Address Translation (NAT) address pool for the specified interface"
            .Item(1).Switch = "addressrange"
            .Item(1).SyntaxPosition = 6
            .Item(1).Index = 1
            .Item(1).SubCommandsCollection = Routing_IP_NAT_Add_AddressRange.InitializeNetshRoutingIPNATAddAddressRangeData

            .Item(2).DisplayName = "FTP"
            .Item(2).FullName = "Enable the FTP proxy on the Network Address Translation (NAT) server"
            .Item(2).Switch = "ftp"
            .Item(2).SyntaxPosition = 6
            .Item(2).Index = 2
            .Item(2).ExecuteOnDBLClick = True
            ' FTP gets no SubCommandsCollection. It is instead flagged as a leaf that runs on
            ' double click.
            .Item(2).IsLeaf = True

            .Item(3).DisplayName = "Interface"
            .Item(3).FullName = "Configure Network Address Translation (NAT) on the specified interface"
            .Item(3).Switch = "interface"
            .Item(3).SyntaxPosition = 6
            .Item(3).Index = 3
            .Item(3).SubCommandsCollection = Routing_IP_NAT_Add_Interface.InitializeNetshRoutingIPNATAddInterfaceData

            .Item(4).DisplayName = "Port mapping"
            .Item(4).FullName = "Add a protocol port mapping on the Network Address Translation (NAT)-enabled interface"
            .Item(4).Switch = "portmapping"
            .Item(4).SyntaxPosition = 6
            .Item(4).Index = 4
            .Item(4).SubCommandsCollection = Routing_IP_NAT_Add_PortMapping.InitializeNetshRoutingIPNATAddPortMappingData


            .Item(5).DisplayName = "Help"
            ' The menu's help entry uses ? as its switch, whereas the parameter lists below it use
            ' /?.
            .Item(5).Switch = "?"
            .Item(5).SyntaxPosition = 6
            .Item(5).Index = 5
            .Item(5).ExecuteOnDBLClick = True

        End With
    End Function
End Module
