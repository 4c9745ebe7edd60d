''' <summary>
''' Fills the three child entries under one fixed path of the shared NetCommandsVirtualListviewTrEE_
''' tree, reached from the caller's parentIndeX_ through slots 2, 2, 7 and 0, with the exclude
''' range, IP range and reserved IP choices. For each child it first sets the display name, switch,
''' syntax position and index. It then calls that child's own initializer, which builds the child's
''' leaf list under the same path. The child array must be sized first, because every later step,
''' including the three called initializers, writes into those slots.
''' </summary>
Module DHCP_Server_Scope_Add

    Public Function InitializeNetshDHCPServerScopeAddData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        ' Upper bound 2 gives three slots, indexes 0 to 2, which must agree with the Count of 3
        ' set next; writing a child past index 2 would throw.
        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2)
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0).SubCommandsCollection.Count = 3
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0).SubCommandsCollection.ExtractDataOfSelectedItemOnly = True
        ' -1 lies outside 0 to 2, so none of the three children starts as the selected index; this
        ' parent list takes ExtractDataOfSelectedItemOnly True, while the three leaf lists below
        ' take False.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0).SubCommandsCollection.CurrentlySelectedItemIndex = -1

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).DisplayName = "Exclude range"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).Switch = "excluderange"
        ' All three children take SyntaxPosition 8; the leaf items they own use 4 and 6 and then 9
        ' upward, so 8 is left for the child's own switch.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SyntaxPosition = 8
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).Index = 0
        ' Called only after this child's fields are set; the called initializer writes only into
        ' this child's SubCommandsCollection, so the DisplayName, Switch and Index set above stay
        ' in place.
        Call InitializeNetshDHCPServerScopeAddExcludeRangeData(parentIndeX_)

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).DisplayName = "IP range"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).Switch = "iprange"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SyntaxPosition = 8
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).Index = 1
        Call InitializeNetshDHCPServerScopeAddIPRangeData(parentIndeX_)

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).DisplayName = "Reserved IP"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).Switch = "reservedip"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SyntaxPosition = 8
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).Index = 2
        ' Last call of the sequence; the reserved IP leaf list it builds is the largest of the
        ' three, with eight slots against five and seven.
        Call InitializeNetshDHCPServerScopeAddReservedIPData(parentIndeX_)

    End Function

End Module
