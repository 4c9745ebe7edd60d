''' <summary>
''' Builds the parameter list for creating a primary partition: the size and offset text boxes
''' shared with the other partition types plus a third, id, at SyntaxPosition 8. All three are
''' optional, auto-quoted and end their switch in '=' with ConcatenateTextValueToPrevText set.
''' </summary>
Module Diskpart_Create_Partition_Primary
    Public Function InitializeDiskpartCreatePartitionPrimaryData() As MyCommandItemCollection
        ' 1. specify the number of items
        '****************************************
        InitializeDiskpartCreatePartitionPrimaryData.Count = 3
        ' Count 3 with upper bound 2 gives indexes 0 to 2; both must change together when an item
        ' is added.
        ReDim InitializeDiskpartCreatePartitionPrimaryData.Item(2)

        With InitializeDiskpartCreatePartitionPrimaryData
            ' 2. Specify the extraction line
            '****************************************
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' No item is selected at start, as -1 matches none of indexes 0 to 2.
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
            ' The id item extends the 6, 7 sequence to 8, so positions stay ascending in the order
            ' items are declared.
            With .Item(2)
                .Index = 2
                .DisplayName = "ID"
                .Switch = "id="
                .ConcatenateTextValueToPrevText = True
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 8
            End With
        End With
    End Function
End Module
