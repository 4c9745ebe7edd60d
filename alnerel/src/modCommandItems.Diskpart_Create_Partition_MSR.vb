''' <summary>
''' Builds the parameter list for creating an MSR partition: size and offset text boxes with
''' auto-quoting, SyntaxPosition 6 and 7, and no required item. Its items are identical to those of
''' the EFI, extended and logical lists.
''' </summary>
Module Diskpart_Create_Partition_MSR
    Public Function InitializeDiskpartCreatePartitionMSRData() As MyCommandItemCollection
        ' 1. specify the number of items
        '****************************************
        InitializeDiskpartCreatePartitionMSRData.Count = 2
        ' Upper bound 1 allocates the two items counted above.
        ReDim InitializeDiskpartCreatePartitionMSRData.Item(1)

        With InitializeDiskpartCreatePartitionMSRData
            ' 2. Specify the extraction line
            '****************************************
            .ExtractDataOfSelectedItemOnly = False
            ' IsEndOfBranch marks this as a parameter level; the type list that points here sets
            ' ExtractDataOfSelectedItemOnly to True instead.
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
                .SyntaxPosition = 7
            End With
        End With
    End Function
End Module
