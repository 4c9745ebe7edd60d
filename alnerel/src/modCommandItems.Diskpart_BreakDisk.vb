''' <summary>
''' Builds the parameter list for the break-disk command: a required disk text box and an optional
''' check box. The check box switch nokeep has no trailing '=' and does not set
''' ConcatenateTextValueToPrevText, unlike the disk item whose switch ends in '='.
''' </summary>
Module Diskpart_BreakDisk
    Public Function InitializeDiskpartBreakDiskData() As MyCommandItemCollection
        ' 1. specify the number of items
        '****************************************
        InitializeDiskpartBreakDiskData.Count = 2
        ReDim InitializeDiskpartBreakDiskData.Item(1)

        With InitializeDiskpartBreakDiskData
            ' 2. Specify the extraction line
            '****************************************
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            ' 3. materialize each item
            '****************************************
            With .Item(0)
                .Index = 0
                .DisplayName = "Disk"
                .Switch = "disk="
                .ConcatenateTextValueToPrevText = True
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                ' Only the disk item is required; item 1 leaves IsRequired at its default.
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 4
            End With
            With .Item(1)
                .Index = 1
                .DisplayName = "Retain One Volume Only"
                .Switch = "nokeep"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                ' Position 5 follows the disk item's 4, keeping the two parameters in distinct,
                ' ascending SyntaxPosition slots.
                .SyntaxPosition = 5
            End With
        End With
    End Function
End Module
