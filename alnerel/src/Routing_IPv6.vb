' Builds the first menu level under "netsh routing ipv6". It has seven entries: add, delete, dump,
' help, relayv6, set and show. Five of them get a child collection from another Initialize
' function, while dump and help are flagged ExecuteOnDBLClick instead. Every entry shares one
' syntax position claimed from globalNextSyntaxPosition_ at the start. The global is put back to
' that value before the child builders run, so sibling subtrees number their items from the same
' base.
Option Strict Off
Option Explicit On
Module Routing_IPv6
	
    Function InitializeNetshRoutingIPv6Data() As MyCommandItemCollection
        Dim NetshRoutingIPv6Data As MyCommandItemCollection
        Dim Cntr As New Integer
        Dim NextSyntaxPosition As Integer

        NetshRoutingIPv6Data.ExtractDataOfSelectedItemOnly = True
        NetshRoutingIPv6Data.CurrentlySelectedItemIndex = -1
        ' Cntr starts at -1 and is raised before each entry, so indexes run from 0 to 6 and Count
        ' ends as Cntr + 1 = 7.
        Cntr = -1

        ' Claims one position for this menu level. For example, a global of 5 becomes 6, which all
        ' seven entries then use as SyntaxPosition.
        globalNextSyntaxPosition_ += 1
        NextSyntaxPosition = globalNextSyntaxPosition_


        'Add
        Cntr += 1
        ' The reset is needed because child builders such as InitializeNetshRoutingIPv6SetData
        ' raise the global. Without it, each later sibling's subtree would start from wherever the
        ' previous one left off.
        globalNextSyntaxPosition_ = NextSyntaxPosition
        ' ReDim Preserve grows the array by one slot and keeps the earlier entries; the fields are
        ' then set on the new slot.
        ReDim Preserve NetshRoutingIPv6Data.Item(Cntr)

        NetshRoutingIPv6Data.Item(Cntr).DisplayName = "Add"
        NetshRoutingIPv6Data.Item(Cntr).FullName = "Add configuration entry"
        NetshRoutingIPv6Data.Item(Cntr).SyntaxPosition = NextSyntaxPosition
        NetshRoutingIPv6Data.Item(Cntr).Switch = "add"
        NetshRoutingIPv6Data.Item(Cntr).Index = Cntr
        NetshRoutingIPv6Data.Item(Cntr).SubCommandsCollection = InitializeNetshRoutingIPv6AddData()

        'Delete
        Cntr += 1
        globalNextSyntaxPosition_ = NextSyntaxPosition
        ReDim Preserve NetshRoutingIPv6Data.Item(Cntr)

        NetshRoutingIPv6Data.Item(Cntr).DisplayName = "Delete"
        NetshRoutingIPv6Data.Item(Cntr).FullName = "Delete configuration entry"
        NetshRoutingIPv6Data.Item(Cntr).SyntaxPosition = NextSyntaxPosition
        NetshRoutingIPv6Data.Item(Cntr).Switch = "delete"
        NetshRoutingIPv6Data.Item(Cntr).Index = Cntr
        NetshRoutingIPv6Data.Item(Cntr).SubCommandsCollection = InitializeNetshRoutingIPv6DeleteData()

        'Dump
        Cntr += 1
        ' Dump and Help build no child collection, so no reset comes before them; the global is
        ' restored at the next entry that calls a child builder.
        ReDim Preserve NetshRoutingIPv6Data.Item(Cntr)

        NetshRoutingIPv6Data.Item(Cntr).DisplayName = "Dump"
        NetshRoutingIPv6Data.Item(Cntr).FullName = "display configuration script"
        NetshRoutingIPv6Data.Item(Cntr).SyntaxPosition = NextSyntaxPosition
        NetshRoutingIPv6Data.Item(Cntr).Switch = "dump"
        NetshRoutingIPv6Data.Item(Cntr).Index = Cntr
        NetshRoutingIPv6Data.Item(Cntr).ExecuteOnDBLClick = True

        'Help
        Cntr += 1
        ReDim Preserve NetshRoutingIPv6Data.Item(Cntr)

        NetshRoutingIPv6Data.Item(Cntr).DisplayName = "Help"
        NetshRoutingIPv6Data.Item(Cntr).SyntaxPosition = NextSyntaxPosition
        NetshRoutingIPv6Data.Item(Cntr).Switch = "?"
        NetshRoutingIPv6Data.Item(Cntr).Index = Cntr
        NetshRoutingIPv6Data.Item(Cntr).ExecuteOnDBLClick = True

        Cntr += 1
        globalNextSyntaxPosition_ = NextSyntaxPosition

        ReDim Preserve NetshRoutingIPv6Data.Item(Cntr)
        NetshRoutingIPv6Data.Item(Cntr).DisplayName = "DHCP relay v6"
        NetshRoutingIPv6Data.Item(Cntr).FullName = "Dynamic Host Configuration Protocol Relay Agent configuration"
        NetshRoutingIPv6Data.Item(Cntr).SyntaxPosition = NextSyntaxPosition
        NetshRoutingIPv6Data.Item(Cntr).Switch = "relayv6"
        NetshRoutingIPv6Data.Item(Cntr).Index = Cntr
        NetshRoutingIPv6Data.Item(Cntr).SubCommandsCollection = InitializeNetshRoutingIPv6DHCPRelayV6Data()

        Cntr += 1
        globalNextSyntaxPosition_ = NextSyntaxPosition

        ReDim Preserve NetshRoutingIPv6Data.Item(Cntr)
        NetshRoutingIPv6Data.Item(Cntr).DisplayName = "Set"
        NetshRoutingIPv6Data.Item(Cntr).FullName = "set configuration entry"
        NetshRoutingIPv6Data.Item(Cntr).SyntaxPosition = NextSyntaxPosition
        NetshRoutingIPv6Data.Item(Cntr).Switch = "set"
        NetshRoutingIPv6Data.Item(Cntr).Index = Cntr
        ' Worked example: with NextSyntaxPosition 6, the Set builder raises the global to 7 for
        ' its own entries. Its persistent-route child then raises it to 8 and numbers its
        ' parameters 9 to 15.
        NetshRoutingIPv6Data.Item(Cntr).SubCommandsCollection = InitializeNetshRoutingIPv6SetData()

        Cntr += 1
        globalNextSyntaxPosition_ = NextSyntaxPosition

        ReDim Preserve NetshRoutingIPv6Data.Item(Cntr)
        NetshRoutingIPv6Data.Item(Cntr).DisplayName = "Show"
        NetshRoutingIPv6Data.Item(Cntr).FullName = "show configuration information"
        NetshRoutingIPv6Data.Item(Cntr).SyntaxPosition = NextSyntaxPosition
        NetshRoutingIPv6Data.Item(Cntr).Switch = "show"
        NetshRoutingIPv6Data.Item(Cntr).Index = Cntr
        NetshRoutingIPv6Data.Item(Cntr).SubCommandsCollection = InitializeNetshRoutingIPv6ShowData()


        NetshRoutingIPv6Data.Count = Cntr + 1
        InitializeNetshRoutingIPv6Data = NetshRoutingIPv6Data
    End Function
End Module
