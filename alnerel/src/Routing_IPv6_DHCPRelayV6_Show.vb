''' <summary>
''' Builds the DHCPv6 relay "show" menu: global, help and interface at one syntax position reserved
''' from globalNextSyntaxPosition_. Only the interface entry has a child collection. It reuses the
''' add-side interface form, so it asks for the same interface name.
''' </summary>
Module Routing_IPv6_DHCPRelayV6_Show
    Public Function InitializeNetshRoutingIPv6DHCPRelayV6ShowData() As MyCommandItemCollection
        Dim cai As New MyCommandItemCollection()
        cai.ExtractDataOfSelectedItemOnly = True
        cai.CurrentlySelectedItemIndex = -1
        Dim xii As Integer = -1
        globalNextSyntaxPosition_ += 1
        Dim syntpos As Integer = globalNextSyntaxPosition_
        xii = xii + 1
        globalNextSyntaxPosition_ = syntpos
        ReDim Preserve cai.Item(xii)
        cai.Item(xii).DisplayName = "Global"
        cai.Item(xii).FullName = "global parameters for DHCPv6 Relay Agent"
        cai.Item(xii).SyntaxPosition = syntpos
        cai.Item(xii).Switch = "global"
        cai.Item(xii).Index = xii
        ' Global has no child collection and runs on double-click, like Help.
        cai.Item(xii).ExecuteOnDBLClick = True
        xii = xii + 1
        globalNextSyntaxPosition_ = syntpos
        ReDim Preserve cai.Item(xii)
        cai.Item(xii).DisplayName = "Help"
        cai.Item(xii).SyntaxPosition = syntpos
        cai.Item(xii).Switch = "?"
        cai.Item(xii).Index = xii
        cai.Item(xii).ExecuteOnDBLClick = True
        xii = xii + 1
        ' No earlier entry in this menu builds a child, so the global still equals syntpos and
        ' this assignment leaves it unchanged.
        globalNextSyntaxPosition_ = syntpos
        ReDim Preserve cai.Item(xii)
        cai.Item(xii).DisplayName = "Interface"
        cai.Item(xii).FullName = "configuration information for DHCPv6 Relay Agent on the specified interface"
        cai.Item(xii).SyntaxPosition = syntpos
        cai.Item(xii).Switch = "interface"
        cai.Item(xii).Index = xii
        cai.Item(xii).SubCommandsCollection = InitializeNetshRoutingIPv6DHCPRelayV6AddInterfaceData()
        ' Count is 3, one past the last slot.
        cai.Count = xii + 1
        Return cai
    End Function
End Module
