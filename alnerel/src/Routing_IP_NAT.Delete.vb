' Builds the menu under netsh routing ip nat delete, matching the add menu entry for entry:
' address mapping, address range, FTP, interface, port mapping and help. Entries that have
' parameters call the matching Routing_IP_NAT_Delete_ initializer for their SubCommandsCollection,
' so this whole branch is built when this function runs. The result is the function's own return
' value, filled through With.
Option Strict On
Option Explicit On

Module Routing_IP_NAT_Delete
    Public Function InitializeNetshRoutingIPNATDeleteData() As MyCommandItemCollection
        With InitializeNetshRoutingIPNATDeleteData
            ' ReDim .Item(5) gives six slots, matching Count = 6.
            ReDim .Item(5)
            .Count = 6
            ' True for this menu, as in the add and set menus, while the child parameter lists set
            ' it False.
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh Routing IP NAT Delete"

            .Item(0).DisplayName = "Address mapping"
            .Item(0).FullName = "remove an IP address mapping to the Network Address Translation (NAT) address pool for the specified interface"
            .Item(0).Switch = "Addressmapping"
            ' All entries share position 6, and the child parameter lists count their items from
            ' 7.
            .Item(0).SyntaxPosition = 6
            .Item(0).Index = 0
            .Item(0).SubCommandsCollection = Routing_IP_NAT_Delete_AddressMapping.InitializeNetshRoutingIPNATDeleteAddressMappingData

            .Item(1).DisplayName = "Address range"
            .Item(1).FullName = "remove an address range to the Network Address Translation (NAT) address pool for the specified interface"
            .Item(1).Switch = "addressrange"
            .Item(1).SyntaxPosition = 6
            .Item(1).Index = 1
            .Item(1).SubCommandsCollection = Routing_IP_NAT_Delete_AddressRange.InitializeNetshRoutingIPNATDeleteAddressRangeData

            .Item(2).DisplayName = "FTP"
            .Item(2).FullName = "disable the FTP proxy on the Network Address Translation (NAT) server"
            .Item(2).Switch = "ftp"
            .Item(2).SyntaxPosition = 6
            .Item(2).Index = 2
            .Item(2).ExecuteOnDBLClick = True
            ' FTP is a leaf that runs on double click and has no parameter list.
            .Item(2).IsLeaf = True

            .Item(3).DisplayName = "Interface"
            .Item(3).FullName = "remove Network Address Translation (NAT) on the specified interface"
            .Item(3).Switch = "interface"
            .Item(3).SyntaxPosition = 6
            .Item(3).Index = 3
            .Item(3).SubCommandsCollection = Routing_IP_NAT_Delete_Interface.InitializeNetshRoutingIPNATDeleteInterfaceData

            .Item(4).DisplayName = "Port mapping"
            .Item(4).FullName = "remove a protocol port mapping on the Network Address Translation (NAT)-enabled interface"
            .Item(4).Switch = "portmapping"
            .Item(4).SyntaxPosition = 6
            .Item(4).Index = 4
            .Item(4).SubCommandsCollection = Routing_IP_NAT_Delete_PortMapping.InitializeNetshRoutingIPNATDeletePortMappingData


            .Item(5).DisplayName = "Help"
            ' The menu's help entry uses ? while the parameter lists use /?.
            .Item(5).Switch = "?"
            .Item(5).SyntaxPosition = 6
            .Item(5).Index = 5
            .Item(5).ExecuteOnDBLClick = True

        End With
    End Function
End Module
