Module FSUtil_Sparse_SetFlag
    'subcommand
    Function InitializeFSUtilSparseSetFlagData() As MyCommandItemCollection

        'Sparse  subcommand collection
        '0  FILE NAME
        '1  COMMAND HELP

        InitializeFSUtilSparseSetFlagData = Nothing

        Dim SparseSetFlag As MyCommandItemCollection
        SparseSetFlag = New MyCommandItemCollection
        Dim SparseSetFlagUSN As MyCommandItem
        Dim SparseSetFlagUSNHelp As MyCommandItem

        ' Two slots: ReDim Item(1) is an upper bound, so Count = 2 must match it.
        SparseSetFlag.Count = 2
        ReDim SparseSetFlag.Item(1)

        ' This is the end of a branch: the file name and Help form the whole list.
        SparseSetFlag.ExtractDataOfSelectedItemOnly = False
        SparseSetFlag.IsEndOfBranch = True
        'added below line after resizing for error index out of bound below
        SparseSetFlag.CurrentlySelectedItemIndex = -1

        SparseSetFlagUSN = New MyCommandItem

        'item name
        SparseSetFlagUSN.Index = 0 'index
        SparseSetFlagUSN.DisplayName = "File Name"
        SparseSetFlagUSN.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        SparseSetFlagUSN.InputControlType = InputControlTypeEnum.TextBox
        SparseSetFlagUSN.AutoQuote = True
        SparseSetFlagUSN.IsRequired = True
        SparseSetFlagUSN.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' This position is hard-coded, one past the 3 set on the sparse subcommands, rather than
        ' taken from globalNextSyntaxPosition_.
        SparseSetFlagUSN.SyntaxPosition = 4
        SparseSetFlag.Item(0) = SparseSetFlagUSN

        SparseSetFlagUSNHelp = New MyCommandItem

        'help command
        SparseSetFlagUSNHelp.Index = 1
        SparseSetFlagUSNHelp.DisplayName = "Help"

        SparseSetFlagUSNHelp.Switch = ""

        SparseSetFlagUSNHelp.ExecuteOnDBLClick = True
        SparseSetFlagUSNHelp.PermanentBgColor = globalHelpItemBackgroundColoR_

        SparseSetFlagUSNHelp.IsHelpItem = True
        ' Help sits last, at index 1 and position 5.
        SparseSetFlagUSNHelp.SyntaxPosition = 5
        SparseSetFlag.Item(1) = SparseSetFlagUSNHelp

        InitializeFSUtilSparseSetFlagData = SparseSetFlag

    End Function

End Module
