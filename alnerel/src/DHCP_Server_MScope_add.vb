''' <summary>
''' Builds the two choices beneath one node of the shared command tree, Exclude range and IP range,
''' and then calls a separate builder to fill the fields under each. Both choices live in one newly
''' allocated array reached by the fixed path Item(2), Item(2), Item(6), Item(0) below parentIndeX_.
''' Each child builder writes into the same global tree through that same path, so it must run only
''' after this array exists and after its own slot has been set.
''' </summary>
Module DHCP_Server_MScope_add
    Public Function InitializeNetshDHCPServerMScopeAddData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        ' VB array bounds are upper bounds, so MyCommandItem(1) yields two slots, 0 and 1,
        ' matching the Count of 2 set next; assigning a new array replaces whatever item array the
        ' node held before.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item = New MyCommandItem(1) {}
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Count = 2
        ' Set to True at this level but False on both leaf lists beneath it, and paired with -1 so
        ' that neither choice starts out selected.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.ExtractDataOfSelectedItemOnly = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).DisplayName = "Exclude range"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).Switch = "excluderange"
        ' Both choices take SyntaxPosition 8, which in the leaf builders falls between the scope
        ' at 6 and the start address at 9.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SyntaxPosition = 8
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).Index = 0
        ' Must run after the allocation above, because it fills Item(0).SubCommandsCollection, and
        ' a later reallocation of this array would discard that work; the function's return value
        ' is not used.
        InitializeNetshDHCPServerMScopeAddExcludeRangeData(parentIndeX_)
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).DisplayName = "IP range"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).Switch = "iprange"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SyntaxPosition = 8
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).Index = 1
        InitializeNetshDHCPServerMScopeAddIPRangeData(parentIndeX_)

    End Function

 
End Module
