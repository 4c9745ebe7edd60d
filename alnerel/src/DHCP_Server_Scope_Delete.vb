''' <summary>
''' Fills one Delete level of the global NetCommandsVirtualListviewTrEE_, reached from the entry at
''' parentIndeX_ through SubCommandsCollection items 2, 2, 7 and 1. It resizes that level to six
''' slots and marks it as a pick-one list with nothing selected. For each slot in turn, it then sets
''' the label, keyword, syntax position and index, and passes parentIndeX_ to that slot's own
''' initializer. All state is held in the shared tree, not in locals. So the parent entry and every
''' array on the path down to this level must already be allocated before the call, or the ReDim at
''' the top cannot reach its target.
''' </summary>
Module DHCP_Server_Scope_Delete
    ''' <summary>
    ''' Builds the six Delete sub-commands (path 2, 2, 7, 1 below the parent), then calls each one's
    ''' own initializer to fill in its parameters.
    ''' </summary>
    Public Function InitializeNetshDHCPServerScopedeleteData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        ' This ReDim must come first. The assignments and child initializers below reach into
        ' Items 0 to 5, which only exist after it. Because there is no Preserve, any subtree built
        ' by an earlier call is dropped.
        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0 To 5)

        ' Count matches the six slots, 0 to 5.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(1).SubCommandsCollection.Count = 6
        ' The six entries are alternatives to one another, so only the selected one's data is
        ' taken.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(1).SubCommandsCollection.ExtractDataOfSelectedItemOnly = True
        ' -1 means no sub-command is selected yet.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(1).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        ' Slot 0 gets the exclusion-range keyword. The five blocks that follow have the same
        ' four-field shape and differ only in slot number, text and the initializer they call.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).DisplayName = "Exclude range"
        ' Each Switch is the DisplayName in lower case with the spaces removed. For example,
        ' "Exclude range" gives "excluderange" and "IP range" gives "iprange". Slot 5 is the one
        ' exception, where the Switch follows the FullName instead.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).Switch = "excluderange"
        ' Every Delete keyword sits at position 8. That puts it after the scope (6) and before its
        ' own parameters, which start at 9.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SyntaxPosition = 8
        ' Index repeats the slot number in every block, from 0 here to 5 in the last. A copied
        ' block that keeps an old Index would leave an entry whose Index disagrees with its place
        ' in the array.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).Index = 0
        ' Each child initializer runs only after its item's name, switch and position have been
        ' set. It then fills that item's SubCommandsCollection.
        InitializeNetshDHCPServerScopeDeleteExcludeRangeData(parentIndeX_)
        ' The ReDim at the top allocated every slot. So the order of these blocks matters only in
        ' that each block's fields are written before its own initializer call.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).DisplayName = "IP range"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).Switch = "iprange"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SyntaxPosition = 8
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).Index = 1
        ' Only parentIndeX_ is passed, with no slot number. Swapping two blocks' slot numbers
        ' without also swapping their calls would pair a keyword with another command's
        ' parameters.
        InitializeNetshDHCPServerScopeDeleteIPRangeData(parentIndeX_)
        ' Lease uses a single word, so its DisplayName and Switch differ only in letter case.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).DisplayName = "Lease"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).Switch = "lease"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SyntaxPosition = 8
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).Index = 2
        ' Called after slot 2's four fields, in the same order as the slots before it.
        InitializeNetshDHCPServerScopeDeleteLeaseData(parentIndeX_)
        ' Slot 3 follows the same rule: "Option value" becomes "optionvalue".
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).DisplayName = "Option value"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).Switch = "optionvalue"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).SyntaxPosition = 8
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).Index = 3
        InitializeNetshDHCPServerScopeDeleteOptionValueData(parentIndeX_)
        ' Slot 4 follows the same rule: "Reserved IP" becomes "reservedip".
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).DisplayName = "Reserved IP"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).Switch = "reservedip"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SyntaxPosition = 8
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).Index = 4
        InitializeNetshDHCPServerScopeDeleteReservedIPData(parentIndeX_)
        ' Only this slot sets a FullName. Its DisplayName is an abbreviation, and its Switch is
        ' not built from the DisplayName.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).DisplayName = "Rsv opt value"
        ' FullName carries the unabbreviated name alongside the shortened DisplayName.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).FullName = "Reserved Option Value"
        ' The keyword is "Reserved Option Value" from FullName, in lower case with the spaces
        ' removed, not the abbreviated label.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).Switch = "reservedoptionvalue"
        ' Position 8 again, the same as its five alternatives. Only the selected one's data is
        ' extracted, so the shared position causes no clash.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).SyntaxPosition = 8
        ' Slot 5 is the last one allowed by the ReDim bound of 5 and by Count = 6. A seventh
        ' sub-command would need the bound, Count and a new block raised together, or its
        ' assignments would fall outside the array.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).Index = 5
        ' This initializer only writes item 5's SubCommandsCollection, so the fields set just
        ' above are left as written.
        InitializeNetshDHCPServerScopeDeleteReservedOptionValueData(parentIndeX_)
    End Function
End Module
