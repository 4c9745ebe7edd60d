''' <summary>
''' Builds the DHCPv6 relay "set" menu: a global entry, help and an interface entry, all at one
''' syntax position reserved from globalNextSyntaxPosition_. Unlike add and delete, each child
''' collection comes from its own set-side builder. The global form holds a log-level choice and the
''' interface form holds the per-interface settings.
''' </summary>
Module Routing_IPv6_DHCPRelayV6_Set
    Public Function InitializeNetshRoutingIPv6DHCPRelayV6SetData() As MyCommandItemCollection
        Dim cia As New MyCommandItemCollection()
        cia.ExtractDataOfSelectedItemOnly = True
        cia.CurrentlySelectedItemIndex = -1
        Dim xii As Integer = -1
        globalNextSyntaxPosition_ += 1
        Dim syntpos As Integer = globalNextSyntaxPosition_
        xii = xii + 1
        globalNextSyntaxPosition_ = syntpos
        ReDim Preserve cia.Item(xii)
        cia.Item(xii).DisplayName = "Global"
        cia.Item(xii).FullName = "global parameters for DHCPv6 Relay Agent configuration"
        cia.Item(xii).SyntaxPosition = syntpos
        cia.Item(xii).Switch = "global"
        cia.Item(xii).Index = xii
        ' The global form's builder bumps globalNextSyntaxPosition_ again, which the reset below
        ' undoes.
        cia.Item(xii).SubCommandsCollection = InitializeNetshRoutingIPv6DHCPRelayV6SetGlobalData()
        xii = xii + 1
        ' Resetting the global here keeps the interface form numbered from the same base as the
        ' global form.
        globalNextSyntaxPosition_ = syntpos
        ReDim Preserve cia.Item(xii)
        cia.Item(xii).DisplayName = "Help"
        cia.Item(xii).SyntaxPosition = syntpos
        cia.Item(xii).Switch = "?"
        cia.Item(xii).Index = xii
        cia.Item(xii).ExecuteOnDBLClick = True
        xii = xii + 1
        globalNextSyntaxPosition_ = syntpos
        ReDim Preserve cia.Item(xii)
        cia.Item(xii).DisplayName = "Interface"
        cia.Item(xii).FullName = "Update the DHCPv6 Relay Agent configuration on an interface"
        cia.Item(xii).SyntaxPosition = syntpos
        cia.Item(xii).Switch = "interface"
        cia.Item(xii).Index = xii
        cia.Item(xii).SubCommandsCollection = InitializeNetshRoutingIPv6DHCPRelayV6SetInterfaceData()
        ' Count is 3, one past the last slot.
        cia.Count = xii + 1
        Return cia
    End Function
End Module
