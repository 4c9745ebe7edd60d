''' <summary>
''' Builds the parameter list for creating a logical partition: optional, auto-quoted size and
''' offset text boxes in a collection flagged as the end of its branch. Apart from the module and
''' function names, it matches the EFI, extended and MSR lists.
''' </summary>
Module Diskpart_Create_Partition_Logical
    Public Function InitializeDiskpartCreatePartitionLogicalData() As MyCommandItemCollection
        ' 1. specify the number of items
        '****************************************
        InitializeDiskpartCreatePartitionLogicalData.Count = 2
        ' Two elements, indexes 0 and 1, for Count = 2.
        ReDim InitializeDiskpartCreatePartitionLogicalData.Item(1)

        With InitializeDiskpartCreatePartitionLogicalData
            ' 2. Specify the extraction line
            '****************************************
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            ' 3. materialize each item
            '****************************************
            With .Item(0)
                ' Index is set equal to the item's array position, here 0 and 1 below.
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
                ' Neither item sets IsRequired, unlike the disk items of the RAID and stripe
                ' lists.
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With
        End With
    End Function
End Module
