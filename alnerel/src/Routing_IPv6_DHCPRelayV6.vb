''' <summary>
''' Builds the command menu for the IPv6 DHCP relay context with eight choices. Add, delete, set and
''' show each carry a sub-collection built at once by their own initializers, while dump, install,
''' help and uninstall have none and run on double-click. Every item shares one syntax position
''' taken from the global counter. The counter is rewound to that position before the items that
''' need it, so each child subtree numbers from the same base.
''' </summary>
Module Routing_IPv6_DHCPRelayV6

Function InitializeNetshRoutingIPv6DHCPRelayV6Data() As MyCommandItemCollection

    ' This is set True here, as at the other menu levels, while the leaf parameter lists set
    ' False.
    InitializeNetshRoutingIPv6DHCPRelayV6Data.ExtractDataOfSelectedItemOnly = True
    InitializeNetshRoutingIPv6DHCPRelayV6Data.CurrentlySelectedItemIndex = -1

    Dim Cnt As Integer = -1

    ' For example, if the counter is 20 on entry, every item here gets position 21. A child built
    ' like the filter list would start from 21 after the rewind, raise the counter to 22 and give
    ' its first item position 23.
    globalNextSyntaxPosition_ += 1
    Dim SP As Integer = globalNextSyntaxPosition_
    With InitializeNetshRoutingIPv6DHCPRelayV6Data

        Cnt = Cnt + 1
        globalNextSyntaxPosition_ = SP
        ReDim Preserve .Item(Cnt)
        .Item(Cnt).DisplayName = "Add"
        .Item(Cnt).FullName = "Add configuration entry"
        .Item(Cnt).SyntaxPosition = SP
        .Item(Cnt).Switch = "add"
        .Item(Cnt).Index = Cnt
        .Item(Cnt).SubCommandsCollection = InitializeNetshRoutingIPv6DHCPRelayV6AddData()

        Cnt = Cnt + 1
        globalNextSyntaxPosition_ = SP
        ReDim Preserve .Item(Cnt)
        .Item(Cnt).DisplayName = "Delete"
        .Item(Cnt).FullName = "Delete configuration entry"
        .Item(Cnt).SyntaxPosition = SP
        .Item(Cnt).Switch = "delete"
        .Item(Cnt).Index = Cnt
        .Item(Cnt).SubCommandsCollection = InitializeNetshRoutingIPv6DHCPRelayV6DeleteData()

        ' Dump has no rewind. It builds no sub-collection, and install rewinds the counter again
        ' before the set initializer runs.
        Cnt = Cnt + 1
        ReDim Preserve .Item(Cnt)
        .Item(Cnt).DisplayName = "Dump"
        .Item(Cnt).FullName = "display configuration script"
        .Item(Cnt).SyntaxPosition = SP
        .Item(Cnt).Switch = "dump"
        .Item(Cnt).Index = Cnt
        .Item(Cnt).ExecuteOnDBLClick = True

        Cnt = Cnt + 1
        globalNextSyntaxPosition_ = SP
        ReDim Preserve .Item(Cnt)
        .Item(Cnt).DisplayName = "Install"
        .Item(Cnt).FullName = "Install the routing protocol corresponding to the current context"
        .Item(Cnt).SyntaxPosition = SP
        .Item(Cnt).Switch = "install"
        .Item(Cnt).Index = Cnt
        .Item(Cnt).ExecuteOnDBLClick = True

        Cnt = Cnt + 1
        globalNextSyntaxPosition_ = SP
        ReDim Preserve .Item(Cnt)
        .Item(Cnt).DisplayName = "Help"
        .Item(Cnt).SyntaxPosition = SP
        .Item(Cnt).Switch = "?"
        .Item(Cnt).Index = Cnt
        .Item(Cnt).ExecuteOnDBLClick = True

        Cnt = Cnt + 1
        globalNextSyntaxPosition_ = SP
        ReDim Preserve .Item(Cnt)
        .Item(Cnt).DisplayName = "UnInstall"
        .Item(Cnt).FullName = "Remove the routing protocol corresponding to the current context"
        .Item(Cnt).SyntaxPosition = SP
        .Item(Cnt).Switch = "uninstall"
        .Item(Cnt).Index = Cnt
        .Item(Cnt).ExecuteOnDBLClick = True

        Cnt = Cnt + 1
        globalNextSyntaxPosition_ = SP
        ReDim Preserve .Item(Cnt)
        .Item(Cnt).DisplayName = "Set"
        .Item(Cnt).FullName = "set configuration entry"
        .Item(Cnt).SyntaxPosition = SP
        .Item(Cnt).Switch = "set"
        .Item(Cnt).Index = Cnt
        .Item(Cnt).SubCommandsCollection = InitializeNetshRoutingIPv6DHCPRelayV6SetData()

        Cnt = Cnt + 1
        globalNextSyntaxPosition_ = SP
        ReDim Preserve .Item(Cnt)
        .Item(Cnt).DisplayName = "Show"
        .Item(Cnt).FullName = "show configuration information"
        .Item(Cnt).SyntaxPosition = SP
        .Item(Cnt).Switch = "show"
        .Item(Cnt).Index = Cnt
        .Item(Cnt).SubCommandsCollection = InitializeNetshRoutingIPv6DHCPRelayV6ShowData()

        ' Count is 8, one past the last index, which is 7.
        .Count = Cnt + 1
    End With

End Function
End Module
