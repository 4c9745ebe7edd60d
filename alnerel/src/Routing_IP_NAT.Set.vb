' Builds the menu under netsh routing ip nat set: global, interface and help, returned through the
' function's own name. Global and Interface take their SubCommandsCollection from
' Routing_IP_NAT_Set_Global and Routing_IP_NAT_Set_Interface. Both of those are called when this
' menu is built.
Option Strict On
Option Explicit On

Module Routing_IP_NAT_Set
    Public Function InitializeNetshRoutingIPNATSetData() As MyCommandItemCollection
        With InitializeNetshRoutingIPNATSetData
            ' ReDim .Item(2) gives three slots, matching Count = 3.
            ReDim .Item(2)
            .Count = 3
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh Routing IP NAT Set"


            .Item(0).DisplayName = "Global"
            .Item(0).FullName = "global parameters for Network Address Translation (NAT)"
            .Item(0).Switch = "global"
            .Item(0).SyntaxPosition = 6
            .Item(0).Index = 0
            .Item(0).ExecuteOnDBLClick = True
            ' Global is also flagged as a leaf that runs on double click, like FTP in the add and
            ' delete menus.
            .Item(0).IsLeaf = True
            .Item(0).SubCommandsCollection = Routing_IP_NAT_Set_Global.InitializeNetshRoutingIPNATSetGlobalData


            .Item(1).DisplayName = "Interface"
            .Item(1).FullName = "Configure Network Address Translation (NAT) parameters for the specified interface"
            .Item(1).Switch = "interface"
            .Item(1).SyntaxPosition = 6
            .Item(1).Index = 1
            .Item(1).SubCommandsCollection = Routing_IP_NAT_Set_Interface.InitializeNetshRoutingIPNATSetInterfaceData


            .Item(2).DisplayName = "Help"
            .Item(2).Switch = "?"
            .Item(2).SyntaxPosition = 6
            .Item(2).Index = 2
            .Item(2).ExecuteOnDBLClick = True


        End With
    End Function
End Module
