Module FSUtil_Sparse_QueryRange
    'subcommand
    Function InitializeFSUtilSparseQueryRangeData() As MyCommandItemCollection

        'Sparse  subcommand collection
        '0  FILE NAME
        '1  COMMAND HELP

        InitializeFSUtilSparseQueryRangeData = Nothing

        Dim SparseQueryRange As MyCommandItemCollection
        SparseQueryRange = New MyCommandItemCollection
        Dim SparseQueryRangeUSN As MyCommandItem
        Dim SparseQueryRangeUSNHelp As MyCommandItem

        ' ReDim Item(1) sets the upper bound, giving two slots. Count must stay one more than that
        ' bound.
        SparseQueryRange.Count = 2
        ReDim SparseQueryRange.Item(1)

        ' This is the end of a branch, so all items are used, not only a selected one.
        SparseQueryRange.ExtractDataOfSelectedItemOnly = False
        SparseQueryRange.IsEndOfBranch = True
        'added below line after resizing for error index out of bound below
        SparseQueryRange.CurrentlySelectedItemIndex = -1

        SparseQueryRangeUSN = New MyCommandItem

        'item name
        SparseQueryRangeUSN.Index = 0 'index
        SparseQueryRangeUSN.DisplayName = "File Name"
        SparseQueryRangeUSN.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        SparseQueryRangeUSN.InputControlType = InputControlTypeEnum.TextBox
        SparseQueryRangeUSN.AutoQuote = True
        SparseQueryRangeUSN.IsRequired = True
        SparseQueryRangeUSN.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' This is a fixed position, one past the 3 that InitializeFSUtilSparseData gives its
        ' entries. globalNextSyntaxPosition_ is not read here.
        SparseQueryRangeUSN.SyntaxPosition = 4
        SparseQueryRange.Item(0) = SparseQueryRangeUSN

        SparseQueryRangeUSNHelp = New MyCommandItem

        'help command
        SparseQueryRangeUSNHelp.Index = 1
        SparseQueryRangeUSNHelp.DisplayName = "Help"

        SparseQueryRangeUSNHelp.Switch = ""

        SparseQueryRangeUSNHelp.ExecuteOnDBLClick = True
        SparseQueryRangeUSNHelp.PermanentBgColor = globalHelpItemBackgroundColoR_

        SparseQueryRangeUSNHelp.IsHelpItem = True
        ' Help follows the file name at position 5 and index 1.
        SparseQueryRangeUSNHelp.SyntaxPosition = 5
        SparseQueryRange.Item(1) = SparseQueryRangeUSNHelp

        InitializeFSUtilSparseQueryRangeData = SparseQueryRange

    End Function

End Module
