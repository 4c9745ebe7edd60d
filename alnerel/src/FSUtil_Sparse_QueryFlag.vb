''' <summary>
''' Builds the input list for querying a file's sparse flag: one required file name with a file-open
''' browse dialog and AutoQuote, then Help. The array is sized for two slots up front, and each item
''' is stored into its fixed slot, so neither ReDim Preserve nor the shared syntax level is
''' involved.
''' </summary>
Module FSUtil_Sparse_QueryFlag
    'subcommand
    Function InitializeFSUtilSparseQueryFlagData() As MyCommandItemCollection

        'Sparse  subcommand collection
        '0  FILE NAME
        '1  COMMAND HELP

        InitializeFSUtilSparseQueryFlagData = Nothing

        Dim SparseQueryFlag As MyCommandItemCollection
        SparseQueryFlag = New MyCommandItemCollection
        Dim SparseQueryFlagUSN As MyCommandItem
        Dim SparseQueryFlagUSNHelp As MyCommandItem

        ' Count 2 matches ReDim Item(1), which makes slots 0 and 1.
        SparseQueryFlag.Count = 2
        ReDim SparseQueryFlag.Item(1)

        ' A leaf list: False here with IsEndOfBranch True, as opposed to the True set on the
        ' sparse menu.
        SparseQueryFlag.ExtractDataOfSelectedItemOnly = False
        SparseQueryFlag.IsEndOfBranch = True
        ' -1 is below the first valid index, 0.
        SparseQueryFlag.CurrentlySelectedItemIndex = -1

        SparseQueryFlagUSN = New MyCommandItem

        'item name
        SparseQueryFlagUSN.Index = 0 'index
        SparseQueryFlagUSN.DisplayName = "File Name"
        SparseQueryFlagUSN.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        SparseQueryFlagUSN.InputControlType = InputControlTypeEnum.TextBox
        SparseQueryFlagUSN.AutoQuote = True
        SparseQueryFlagUSN.IsRequired = True
        SparseQueryFlagUSN.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' This position is fixed, not derived from globalNextSyntaxPosition_. It is one past the 3
        ' given to the sparse subcommands in InitializeFSUtilSparseData.
        SparseQueryFlagUSN.SyntaxPosition = 4
        SparseQueryFlag.Item(0) = SparseQueryFlagUSN

        SparseQueryFlagUSNHelp = New MyCommandItem

        'help command
        SparseQueryFlagUSNHelp.Index = 1
        SparseQueryFlagUSNHelp.DisplayName = "Help"

        SparseQueryFlagUSNHelp.Switch = ""

        SparseQueryFlagUSNHelp.ExecuteOnDBLClick = True
        SparseQueryFlagUSNHelp.PermanentBgColor = globalHelpItemBackgroundColoR_

        SparseQueryFlagUSNHelp.IsHelpItem = True
        ' Help follows the file name at 5, the last position in this list.
        SparseQueryFlagUSNHelp.SyntaxPosition = 5
        SparseQueryFlag.Item(1) = SparseQueryFlagUSNHelp

        InitializeFSUtilSparseQueryFlagData = SparseQueryFlag
    End Function

End Module
