''' <summary>
''' Builds the input list for the sparse set-range leaf: a required file name, a required beginning
''' offset, a required length, and a trailing Help entry. All four come back in one
''' MyCommandItemCollection. The array is sized once up front, and each MyCommandItem is created,
''' filled in and stored into its own slot by Index. The function result is assigned the finished
''' collection only on the last line. No shared state is read or changed, so the caller's
''' globalNextSyntaxPosition_ has no effect on the positions here.
''' </summary>
Module FSUtilSparseSetRange
    'subcommand
    Function InitializeFSUtilSparseSetRangeData() As MyCommandItemCollection

        'Sparse  subcommand collection
        '0  FILE NAME
        '1  BEGINNING OFFSET
        '2  LENGTH
        '3  COMMAND HELP

        InitializeFSUtilSparseSetRangeData = Nothing

        Dim SparseSetRange As MyCommandItemCollection
        SparseSetRange = New MyCommandItemCollection

        Dim SparseSetRangeUSN As MyCommandItem
        Dim SparseSetRangeClientName As MyCommandItem
        Dim SparseSetRangeStatus As MyCommandItem
        Dim SparseSetRangeUSNHelp As MyCommandItem

        ' Count must match the array size. ReDim Item(3) makes slots 0 to 3, which is four in all,
        ' so Count is 4 and not 3. Adding a field means changing both.
        SparseSetRange.Count = 4
        ReDim SparseSetRange.Item(3)

        ' Leaf lists like this one set this False together with IsEndOfBranch True. The menus in
        ' FSUtil_Resource and FSUtil_Sparse set it True.
        SparseSetRange.ExtractDataOfSelectedItemOnly = False
        SparseSetRange.IsEndOfBranch = True

        'added below line after resizing for error index out of bound below
        SparseSetRange.CurrentlySelectedItemIndex = -1

        SparseSetRangeUSN = New MyCommandItem

        'item name
        SparseSetRangeUSN.Index = 0 'index
        SparseSetRangeUSN.DisplayName = "File Name"
        ' Only the file name gets a file-open browse dialog and AutoQuote. The offset and length
        ' fields are plain text boxes.
        SparseSetRangeUSN.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        SparseSetRangeUSN.InputControlType = InputControlTypeEnum.TextBox
        SparseSetRangeUSN.IsRequired = True
        SparseSetRangeUSN.AutoQuote = True
        SparseSetRangeUSN.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' Positions run from 4 to 7 in Index order, one past the 3 used for the sparse
        ' subcommands. They are fixed rather than derived from globalNextSyntaxPosition_.
        SparseSetRangeUSN.SyntaxPosition = 4
        SparseSetRange.Item(0) = SparseSetRangeUSN


        SparseSetRangeClientName = New MyCommandItem


        SparseSetRangeClientName.Index = 1
        SparseSetRangeClientName.DisplayName = "Beginnig Offset"
        SparseSetRangeClientName.InputControlType = InputControlTypeEnum.TextBox

        SparseSetRangeClientName.IsRequired = True
        SparseSetRangeClientName.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        SparseSetRangeClientName.SyntaxPosition = 5
        SparseSetRange.Item(1) = SparseSetRangeClientName

        SparseSetRangeStatus = New MyCommandItem

        SparseSetRangeStatus.Index = 2
        SparseSetRangeStatus.DisplayName = "Length"
        SparseSetRangeStatus.InputControlType = InputControlTypeEnum.TextBox

        SparseSetRangeStatus.IsRequired = True
        SparseSetRangeStatus.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        SparseSetRangeStatus.SyntaxPosition = 6
        SparseSetRange.Item(2) = SparseSetRangeStatus

        SparseSetRangeUSNHelp = New MyCommandItem

        'help command
        SparseSetRangeUSNHelp.Index = 3
        SparseSetRangeUSNHelp.DisplayName = "Help"

        ' Help has an empty Switch and no InputControlType. ExecuteOnDBLClick, IsHelpItem and the
        ' help colour set it apart from the three inputs before it.
        SparseSetRangeUSNHelp.Switch = ""

        SparseSetRangeUSNHelp.ExecuteOnDBLClick = True
        SparseSetRangeUSNHelp.PermanentBgColor = globalHelpItemBackgroundColoR_

        SparseSetRangeUSNHelp.IsHelpItem = True
        SparseSetRangeUSNHelp.SyntaxPosition = 7
        SparseSetRange.Item(3) = SparseSetRangeUSNHelp

        ' The collection is handed back only after all four slots, 0 to 3, have been filled.
        InitializeFSUtilSparseSetRangeData = SparseSetRange

    End Function

End Module
