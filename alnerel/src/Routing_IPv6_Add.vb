''' <summary>
''' Builds the menu level under the IPv6 add command: a collection of three choices (filter, help
''' "?" and persistentroute), where filter and persistentroute each carry a sub-collection built at
''' once by their own initializers. All three siblings share one syntax position, and the global
''' counter is rewound to it before each item so that every child subtree numbers from the same
''' base.
''' </summary>
Module Routing_IPv6_Add

Function InitializeNetshRoutingIPv6AddData() As MyCommandItemCollection

    InitializeNetshRoutingIPv6AddData.ExtractDataOfSelectedItemOnly = True
    InitializeNetshRoutingIPv6AddData.CurrentlySelectedItemIndex = -1

    Dim Cnt As Integer = -1

    globalNextSyntaxPosition_ += 1
    Dim SP As Integer = globalNextSyntaxPosition_
    With InitializeNetshRoutingIPv6AddData

        Cnt = Cnt + 1
        globalNextSyntaxPosition_ = SP
        ReDim Preserve .Item(Cnt)
        .Item(Cnt).DisplayName = "Filter"
        .Item(Cnt).FullName = "IPv6 packet filter"
        .Item(Cnt).SyntaxPosition = SP
        .Item(Cnt).Switch = "filter"
        .Item(Cnt).Index = Cnt
        .Item(Cnt).SubCommandsCollection = InitializeNetshRoutingIPv6AddFilterData()

        Cnt = Cnt + 1
        globalNextSyntaxPosition_ = SP
        ReDim Preserve .Item(Cnt)
        .Item(Cnt).DisplayName = "Help"
        .Item(Cnt).SyntaxPosition = SP
        .Item(Cnt).Switch = "?"
        .Item(Cnt).Index = Cnt
        .Item(Cnt).ExecuteOnDBLClick = True

        Cnt = Cnt + 1
        ' The filter initializer has just advanced globalNextSyntaxPosition_. Without this rewind,
        ' the persistentroute subtree would start from that advanced value instead of from SP.
        globalNextSyntaxPosition_ = SP
        ReDim Preserve .Item(Cnt)
        .Item(Cnt).DisplayName = "Persistent route"
        .Item(Cnt).FullName = "persistent static route "
        .Item(Cnt).SyntaxPosition = SP
        .Item(Cnt).Switch = "persistentroute"
        .Item(Cnt).Index = Cnt
        .Item(Cnt).SubCommandsCollection = InitializeNetshRoutingIPv6AddPersistentRouteData()

       .Count = Cnt + 1
    End With

End Function
End Module
