''' <summary>
''' Builds the top menu of the DHCPv6 server command tree: ten entries, each pairing a display label
''' with the switch text at syntax position 6. An entry that leads to further choices gets its
''' sub-collection by calling the matching builder on the spot, so one call here builds the whole
''' tree beneath it, including the set branch and its leaf forms. Each entry is appended the same
''' way: bump the counter, grow the array with ReDim Preserve, then fill the fields at that index.
''' The count is set from the last index after all entries exist, and the collection is returned.
''' </summary>
Module DHCP_Server_V6
    ''' <summary>
    ''' The function name doubles as the result variable: its fields are set directly, and the same
    ''' value is returned at the end.
    ''' </summary>
    Public Function InitializeNetshDHCPServerV6Data() As MyCommandItemCollection
        ' Menu levels set this True, while the leaf forms built for option value and DNS config
        ' set it False and mark themselves end of branch.
        InitializeNetshDHCPServerV6Data.ExtractDataOfSelectedItemOnly = True
        InitializeNetshDHCPServerV6Data.CurrentlySelectedItemIndex = -1 'primera cosa que se muestra
        ' Starting at -1 lets each block increment first and then write the new slot, so the first
        ' entry lands at 0 and Index always equals its array position.
        Dim int32Count As Int32 = -1
        ' Every entry at this level shares position 6, and the set level below uses 7, one step
        ' deeper.
        Dim SyntaxPosition As Int32 = 6

        int32Count += 1
        ' ReDim Preserve grows the array by one slot and keeps the entries already filled, and the
        ' slot must exist before its fields are written.
        ReDim Preserve InitializeNetshDHCPServerV6Data.Item(int32Count)
        InitializeNetshDHCPServerV6Data.Item(int32Count).DisplayName = "list"
        InitializeNetshDHCPServerV6Data.Item(int32Count).SyntaxPosition = SyntaxPosition
        InitializeNetshDHCPServerV6Data.Item(int32Count).Switch = "list"
        InitializeNetshDHCPServerV6Data.Item(int32Count).Index = int32Count
        ' List and Help have no sub-collection and are flagged to run on double click, while Dump
        ' has both the flag and a sub-collection.
        InitializeNetshDHCPServerV6Data.Item(int32Count).ExecuteOnDBLClick = True

        int32Count += 1
        ReDim Preserve InitializeNetshDHCPServerV6Data.Item(int32Count)
        InitializeNetshDHCPServerV6Data.Item(int32Count).DisplayName = "Dump"
        InitializeNetshDHCPServerV6Data.Item(int32Count).SyntaxPosition = SyntaxPosition
        InitializeNetshDHCPServerV6Data.Item(int32Count).Switch = "dump"
        InitializeNetshDHCPServerV6Data.Item(int32Count).Index = int32Count
        InitializeNetshDHCPServerV6Data.Item(int32Count).ExecuteOnDBLClick = True
        InitializeNetshDHCPServerV6Data.Item(int32Count).SubCommandsCollection = InitializeNetshDHCPV4DumpData()

        int32Count += 1
        ReDim Preserve InitializeNetshDHCPServerV6Data.Item(int32Count)
        InitializeNetshDHCPServerV6Data.Item(int32Count).DisplayName = "Add"
        InitializeNetshDHCPServerV6Data.Item(int32Count).SyntaxPosition = SyntaxPosition
        InitializeNetshDHCPServerV6Data.Item(int32Count).Switch = "add"
        InitializeNetshDHCPServerV6Data.Item(int32Count).Index = int32Count
        ' Add, Delete, Set, Show, export, import and scope only open a sub-collection and leave
        ' the double-click flag at its default.
        InitializeNetshDHCPServerV6Data.Item(int32Count).SubCommandsCollection = InitializeNetshDHCPServerV6AddData()

        int32Count += 1
        ReDim Preserve InitializeNetshDHCPServerV6Data.Item(int32Count)
        InitializeNetshDHCPServerV6Data.Item(int32Count).DisplayName = "Delete"
        InitializeNetshDHCPServerV6Data.Item(int32Count).SyntaxPosition = SyntaxPosition
        InitializeNetshDHCPServerV6Data.Item(int32Count).Switch = "delete"
        InitializeNetshDHCPServerV6Data.Item(int32Count).Index = int32Count
        InitializeNetshDHCPServerV6Data.Item(int32Count).SubCommandsCollection = InitializeNetshDHCPServerV6DeleteData()

        int32Count += 1
        ReDim Preserve InitializeNetshDHCPServerV6Data.Item(int32Count)
        InitializeNetshDHCPServerV6Data.Item(int32Count).DisplayName = "Help"
        InitializeNetshDHCPServerV6Data.Item(int32Count).SyntaxPosition = SyntaxPosition
        InitializeNetshDHCPServerV6Data.Item(int32Count).Switch = "help"
        InitializeNetshDHCPServerV6Data.Item(int32Count).Index = int32Count
        InitializeNetshDHCPServerV6Data.Item(int32Count).ExecuteOnDBLClick = True

        int32Count += 1
        ReDim Preserve InitializeNetshDHCPServerV6Data.Item(int32Count)
        InitializeNetshDHCPServerV6Data.Item(int32Count).DisplayName = "Set"
        InitializeNetshDHCPServerV6Data.Item(int32Count).SyntaxPosition = SyntaxPosition
        InitializeNetshDHCPServerV6Data.Item(int32Count).Switch = "set"
        InitializeNetshDHCPServerV6Data.Item(int32Count).Index = int32Count
        InitializeNetshDHCPServerV6Data.Item(int32Count).SubCommandsCollection = InitializeNetshDHCPServerV6SetData()

        int32Count += 1
        ReDim Preserve InitializeNetshDHCPServerV6Data.Item(int32Count)
        InitializeNetshDHCPServerV6Data.Item(int32Count).DisplayName = "Show"
        InitializeNetshDHCPServerV6Data.Item(int32Count).SyntaxPosition = SyntaxPosition
        InitializeNetshDHCPServerV6Data.Item(int32Count).Switch = "show"
        InitializeNetshDHCPServerV6Data.Item(int32Count).Index = int32Count
        InitializeNetshDHCPServerV6Data.Item(int32Count).SubCommandsCollection = InitializeNetshDHCPServerV6ShowData()

        int32Count += 1
        ReDim Preserve InitializeNetshDHCPServerV6Data.Item(int32Count)
        InitializeNetshDHCPServerV6Data.Item(int32Count).DisplayName = "export"
        InitializeNetshDHCPServerV6Data.Item(int32Count).SyntaxPosition = SyntaxPosition
        InitializeNetshDHCPServerV6Data.Item(int32Count).Switch = "export"
        InitializeNetshDHCPServerV6Data.Item(int32Count).Index = int32Count
        InitializeNetshDHCPServerV6Data.Item(int32Count).SubCommandsCollection = InitializeNetshDHCPV4ExportData()

        int32Count += 1
        ReDim Preserve InitializeNetshDHCPServerV6Data.Item(int32Count)
        InitializeNetshDHCPServerV6Data.Item(int32Count).DisplayName = "import"
        InitializeNetshDHCPServerV6Data.Item(int32Count).SyntaxPosition = SyntaxPosition
        InitializeNetshDHCPServerV6Data.Item(int32Count).Switch = "import"
        InitializeNetshDHCPServerV6Data.Item(int32Count).Index = int32Count
        InitializeNetshDHCPServerV6Data.Item(int32Count).SubCommandsCollection = InitializeNetshDHCPV4ImportData()

        int32Count += 1
        ReDim Preserve InitializeNetshDHCPServerV6Data.Item(int32Count)
        InitializeNetshDHCPServerV6Data.Item(int32Count).DisplayName = "scope"
        InitializeNetshDHCPServerV6Data.Item(int32Count).SyntaxPosition = SyntaxPosition
        InitializeNetshDHCPServerV6Data.Item(int32Count).Switch = "scope"
        InitializeNetshDHCPServerV6Data.Item(int32Count).Index = int32Count
        InitializeNetshDHCPServerV6Data.Item(int32Count).SubCommandsCollection = InitializeNetshDHCPServerV6ScopeData()

        ' Count is one past the last index: ten entries end at index 9, giving 10. A new entry
        ' must be added above this line or it falls outside the count.
        InitializeNetshDHCPServerV6Data.Count = int32Count + 1
        Return InitializeNetshDHCPServerV6Data
    End Function
End Module
