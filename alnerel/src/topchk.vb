''' <summary>
''' Builds the option list for TopChk as a three-item MyCommandItemCollection: a required data file,
''' an optional output file and help. The items take slots 0 to 2 and SyntaxPositions 3 to 5 through
''' the same counter pattern as the sibling builders.
''' </summary>
Module TopChk
''' <summary>
''' Returns a new collection on each call.
''' </summary>
Public Function InitializeTopChkData() As MyCommandItemCollection
    Dim this As New MyCommandItemCollection
    With this
        'Default values for the collection
        .ExtractDataOfSelectedItemOnly = False
        .IsEndOfBranch = True
        .CurrentlySelectedItemIndex = -1 'Not used because the command does not support whatif

        'Initialuze the individual items in the collection
        Dim tmpItem As New MyCommandItem
        ' Starts at -1 so the data file gets Index 0 and slot 0.
        Dim ItemNumber As Integer = -1
        ' Starts at 2 so the data file is SyntaxPosition 3, output 4 and help 5.
        Dim ItemOrdinal As Integer = 2
        With tmpItem
            'Dataf file
            tmpItem = InitializeMyCommandItem()
            ItemNumber += 1
            ItemOrdinal += 1
            .Index = ItemNumber
            .DisplayName = "Data File"
            .IsRequired = True
            .AutoQuote = True
            .InputControlType = InputControlTypeEnum.TextBox
            .BrowseDialogType = BrowseDialogTypeStruct.FileOpen
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = ItemOrdinal
            ReDim Preserve this.Item(ItemNumber)
            this.Item(ItemNumber) = tmpItem

            'Output file
            Dim OutputItem As New MyCommandItem
            ItemNumber += 1
            ItemOrdinal += 1
            OutputItem.Index = ItemNumber
            OutputItem.DisplayName = "Output To File"
            ' The switch is the output redirection symbol followed by a space.
            OutputItem.Switch = "> "
            OutputItem.InputControlType = InputControlTypeEnum.TextBox
            OutputItem.BrowseDialogType = BrowseDialogTypeStruct.FileSave
            OutputItem.AutoQuote = True
            OutputItem.ConcatenateTextValueToPrevText = True
            OutputItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            OutputItem.SyntaxPosition = ItemOrdinal
            ReDim Preserve this.Item(ItemNumber)
            this.Item(ItemNumber) = OutputItem

            'help
            Dim HelpItem As New MyCommandItem
            ItemNumber += 1
            ItemOrdinal += 1
            HelpItem.Index = ItemNumber
            HelpItem.DisplayName = "Help"
            HelpItem.Switch = "/?"
            HelpItem.ExecuteOnDBLClick = True
            HelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
            HelpItem.IsHelpItem = True
            HelpItem.SyntaxPosition = ItemOrdinal
            ReDim Preserve this.Item(ItemNumber)
            this.Item(ItemNumber) = HelpItem

            ' ItemNumber ends at 2, so Count is 3, which matches the array length.
            this.Count = ItemNumber + 1
        End With
    End With
    InitializeTopChkData = this
End Function
End Module
