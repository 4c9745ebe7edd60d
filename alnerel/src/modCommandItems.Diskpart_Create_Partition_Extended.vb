''' <summary>
''' Builds the parameter list for creating an extended partition: optional size and offset text
''' boxes, auto-quoted, whose switches end in '=' and which set ConcatenateTextValueToPrevText. Same
''' two items as the EFI, logical and MSR lists.
''' </summary>
Module Diskpart_Create_Partition_Extended
    Public Function InitializeDiskpartCreatePartitionExtendedData() As MyCommandItemCollection
        ' 1. specify the number of items
        '****************************************
        InitializeDiskpartCreatePartitionExtendedData.Count = 2
        ' Count is set before the ReDim here; upper bound 1 still has to equal Count - 1.
        ReDim InitializeDiskpartCreatePartitionExtendedData.Item(1)

        With InitializeDiskpartCreatePartitionExtendedData
            ' 2. Specify the extraction line
            '****************************************
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' Starts with no selection; -1 is outside the item indexes 0 and 1.
            .CurrentlySelectedItemIndex = -1

            ' 3. materialize each item
            '****************************************
            With .Item(0)
                .Index = 0
                .DisplayName = "Size"
                .Switch = "size="
                .ConcatenateTextValueToPrevText = True
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                ' Size takes position 6, the first parameter slot in the create-partition branch.
                .SyntaxPosition = 6
            End With
            With .Item(1)
                .Index = 1
                .DisplayName = "Offset"
                .Switch = "offset="
                .ConcatenateTextValueToPrevText = True
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With
        End With
    End Function
End Module
