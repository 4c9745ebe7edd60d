''' <summary>
''' Builds the parameter list reached from the delete command's disk choice: one optional override
''' check box at SyntaxPosition 4, in a collection flagged as the end of its branch.
''' </summary>
Module Diskpart_Delete_Disk
    Public Function InitializeDiskpartDeleteDiskData() As MyCommandItemCollection
        ' 1. specify the number of items
        '****************************************
        InitializeDiskpartDeleteDiskData.Count = 1
        ' Upper bound 0 gives the single element counted above.
        ReDim InitializeDiskpartDeleteDiskData.Item(0)

        With InitializeDiskpartDeleteDiskData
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
                ' Check box switch with no '=' and no ConcatenateTextValueToPrevText, as with the
                ' other check box items.
                .Switch = "override"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 4
            End With
        End With
    End Function
End Module
