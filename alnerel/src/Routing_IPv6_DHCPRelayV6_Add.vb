''' <summary>
''' Builds the DHCPv6 relay "add" menu of three entries (dhcpserver, help and interface), growing
''' the array one slot per entry. All three share one syntax position, reserved by bumping the
''' shared globalNextSyntaxPosition_. Before each entry the global is set back to that value,
''' because the child builders advance it again.
''' </summary>
Module Routing_IPv6_DHCPRelayV6_Add
    Public Function InitializeNetshRoutingIPv6DHCPRelayV6AddData() As MyCommandItemCollection
        Dim cai As New MyCommandItemCollection()
        cai.ExtractDataOfSelectedItemOnly = True
        cai.CurrentlySelectedItemIndex = -1
        Dim xii As Integer = -1
        globalNextSyntaxPosition_ += 1
        Dim syntpos As Integer = globalNextSyntaxPosition_
        xii = xii + 1
        globalNextSyntaxPosition_ = syntpos
        ' ReDim Preserve grows the array to xii+1 slots and keeps the entries already set, so xii
        ' serves as both the slot and the Index.
        ReDim Preserve cai.Item(xii)
        cai.Item(xii).DisplayName = "DHCP server"
        cai.Item(xii).FullName = "Adds a DHCPv6 server to the list of DHCP servers whose messages will be forwarded by DHCPv6 Relay Agent"
        cai.Item(xii).SyntaxPosition = syntpos
        cai.Item(xii).Switch = "dhcpserver"
        cai.Item(xii).Index = xii
        cai.Item(xii).SubCommandsCollection = InitializeNetshRoutingIPv6DHCPRelayV6AddDHCPServerData()
        xii = xii + 1
        ' Without this reset, the interface form would start from whatever the server form left.
        ' With the global at 5 on entry, syntpos is 6; the server form raises it to 7 and uses 8
        ' and 9. After this reset the interface form also uses 8 and 9.
        globalNextSyntaxPosition_ = syntpos
        ReDim Preserve cai.Item(xii)
        cai.Item(xii).DisplayName = "Help"
        cai.Item(xii).SyntaxPosition = syntpos
        cai.Item(xii).Switch = "?"
        cai.Item(xii).Index = xii
        cai.Item(xii).ExecuteOnDBLClick = True
        xii = xii + 1
        globalNextSyntaxPosition_ = syntpos
        ReDim Preserve cai.Item(xii)
        cai.Item(xii).DisplayName = "Interface"
        cai.Item(xii).FullName = "Enable DHCPv6 Relay Agent on the specified interface"
        cai.Item(xii).SyntaxPosition = syntpos
        cai.Item(xii).Switch = "interface"
        cai.Item(xii).Index = xii
        cai.Item(xii).SubCommandsCollection = InitializeNetshRoutingIPv6DHCPRelayV6AddInterfaceData()
        ' Count is the last slot plus one, here 3.
        cai.Count = xii + 1
        Return cai
    End Function
End Module
