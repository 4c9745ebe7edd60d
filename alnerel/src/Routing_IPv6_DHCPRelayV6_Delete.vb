''' <summary>
''' Builds the DHCPv6 relay "delete" menu with the same three-entry shape as the add menu:
''' dhcpserver, help and interface at one shared syntax position. Both child entries reuse the
''' add-side builders, so the delete forms ask for the same server address and interface name as the
''' add forms.
''' </summary>
Module Routing_IPv6_DHCPRelayV6_Delete
    Public Function InitializeNetshRoutingIPv6DHCPRelayV6DeleteData() As MyCommandItemCollection
        Dim cai As New MyCommandItemCollection()
        cai.ExtractDataOfSelectedItemOnly = True
        cai.CurrentlySelectedItemIndex = -1
        Dim xii As Integer = -1
        globalNextSyntaxPosition_ += 1
        Dim syntpos As Integer = globalNextSyntaxPosition_
        xii = xii + 1
        globalNextSyntaxPosition_ = syntpos
        ReDim Preserve cai.Item(xii)
        cai.Item(xii).DisplayName = "DHCP server"
        cai.Item(xii).FullName = "Delete a DHCPv6 server from the list of DHCP servers whose messages will be forwarded by DHCPv6 Relay Agent"
        cai.Item(xii).SyntaxPosition = syntpos
        cai.Item(xii).Switch = "dhcpserver"
        cai.Item(xii).Index = xii
        ' This is the add-side server builder, so any change to it also changes this form.
        cai.Item(xii).SubCommandsCollection = InitializeNetshRoutingIPv6DHCPRelayV6AddDHCPServerData()
        xii = xii + 1
        ' Setting the global back to syntpos keeps the next child form numbered from the same
        ' base, whatever the server builder left in it.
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
        cai.Item(xii).FullName = "Disable DHCPv6 Relay Agent on the specified interface"
        cai.Item(xii).SyntaxPosition = syntpos
        cai.Item(xii).Switch = "interface"
        cai.Item(xii).Index = xii
        ' This reuses the add-side interface form, which the show menu also uses.
        cai.Item(xii).SubCommandsCollection = InitializeNetshRoutingIPv6DHCPRelayV6AddInterfaceData()
        ' Count is 3, one past the last slot.
        cai.Count = xii + 1
        Return cai
    End Function
End Module
