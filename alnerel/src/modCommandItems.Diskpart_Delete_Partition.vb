''' <summary>
''' Builds the parameter list reached from the delete command's partition choice; its single
''' override check box matches the delete-disk list item for item, so the two must be kept in step
''' by hand.
''' </summary>
Module Diskpart_Delete_Partition
    Public Function InitializeDiskpartDeletePartitionData() As MyCommandItemCollection
        ' 1. specify the number of items
        '****************************************
        InitializeDiskpartDeletePartitionData.Count = 1
        ' One element for Count = 1.
        ReDim InitializeDiskpartDeletePartitionData.Item(0)

        With InitializeDiskpartDeletePartitionData
            ' 2. Specify the extraction line
            '****************************************
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            ' 3. materialize each item
            '****************************************
            With .Item(0)
                .Index = 0
                .DisplayName = "Override"
                .Switch = "override"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                ' Position 4 is one above the delete choices' 3.
                .SyntaxPosition = 4
            End With
        End With
    End Function
End Module
