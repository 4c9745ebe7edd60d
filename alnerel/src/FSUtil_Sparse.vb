''' <summary>
''' Builds the sparse-file subcommand menu: four fixed entries, each with a switch, a description
''' and a child input list from its own builder. The array and Count are set up front rather than
''' grown per entry. Each entry is filled in directly in its slot, and all four share one position.
''' Unlike the resource menus, this builder never raises or lowers the shared level around its child
''' builders.
''' </summary>
Module FSUtil_Sparse
    'subcommand
    Function InitializeFSUtilSparseData() As MyCommandItemCollection

        InitializeFSUtilSparseData = Nothing

        Dim Sparse As MyCommandItemCollection
        Sparse = New MyCommandItemCollection
        ' ReDim Item(3) gives slots 0 to 3, matching Count 4. Adding an entry means changing both.
        ReDim Sparse.Item(3)
        Sparse.Count = 4
        ' True on this menu. Each child list attached below sets it False.
        Sparse.ExtractDataOfSelectedItemOnly = True
        Sparse.CurrentlySelectedItemIndex = -1

        Sparse.Item(0).DisplayName = "Query flag"

        Sparse.Item(0).Description = "Query Sparse"

        Sparse.Item(0).Switch = "queryflag"

        ' This is fixed at 3 rather than taken from globalNextSyntaxPosition_, which this builder
        ' leaves untouched. The leaf lists hard-code 4 onward to match.
        Sparse.Item(0).SyntaxPosition = 3
        Sparse.Item(0).Index = 0
        Sparse.Item(0).SubCommandsCollection = InitializeFSUtilSparseQueryFlagData() 'sub branch file


        Sparse.Item(1).DisplayName = "Query range"

        Sparse.Item(1).Description = "Scan a file and search for ranges that may contain nonzero data"

        Sparse.Item(1).Switch = "queryrange"

        Sparse.Item(1).SyntaxPosition = 3
        Sparse.Item(1).Index = 1
        Sparse.Item(1).SubCommandsCollection = InitializeFSUtilSparseQueryRangeData() 'sub branch file


        Sparse.Item(2).DisplayName = "Set flag"

        Sparse.Item(2).Description = "Mark the indicated file as sparse"

        Sparse.Item(2).Switch = "setflag"

        Sparse.Item(2).SyntaxPosition = 3
        Sparse.Item(2).Index = 2
        Sparse.Item(2).SubCommandsCollection = InitializeFSUtilSparseSetFlagData() 'sub branch file


        Sparse.Item(3).DisplayName = "Set range"

        Sparse.Item(3).Description = "Fill a specified range of a file with zeros"

        Sparse.Item(3).Switch = "setrange"

        Sparse.Item(3).SyntaxPosition = 3
        Sparse.Item(3).Index = 3
        ' The set-range list continues the same fixed numbering, with inputs at 4 to 6 and Help at
        ' 7.
        Sparse.Item(3).SubCommandsCollection = InitializeFSUtilSparseSetRangeData() 'sub branch file

        InitializeFSUtilSparseData = Sparse

    End Function

End Module
