''' <summary>
''' Builds the parameter list for creating an EFI partition: optional size and offset text boxes,
''' auto-quoted, at SyntaxPosition 6 and 7. The definitions match the extended, logical and MSR
''' lists item for item, so a change meant for all partition types has to be repeated in each.
''' </summary>
Module Diskpart_Create_Partition_EFI
    Public Function InitializeDiskpartCreatePartitionEFIData() As MyCommandItemCollection
        ' 1. specify the number of items
        '****************************************
        InitializeDiskpartCreatePartitionEFIData.Count = 2
        ' Upper bound 1 gives two elements for the size and offset items, matching Count = 2.
        ReDim InitializeDiskpartCreatePartitionEFIData.Item(1)

        With InitializeDiskpartCreatePartitionEFIData
            ' 2. Specify the extraction line
            '****************************************
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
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
                ' Offset comes right after size at 7; the primary list continues this with id at
                ' 8.
                .SyntaxPosition = 7
            End With
        End With
    End Function
End Module
