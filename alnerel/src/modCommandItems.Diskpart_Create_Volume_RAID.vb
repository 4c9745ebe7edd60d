''' <summary>
''' Builds the parameter list for creating a RAID volume: an optional size text box and a required
''' disks text box, both auto-quoted, at SyntaxPosition 6 and 7. It matches the stripe list item for
''' item and differs from the simple-volume list in the second item's label and in requiring it.
''' </summary>
Module Diskpart_Create_Volume_RAID
    Public Function InitializeDiskpartCreateVolumeRAIDData() As MyCommandItemCollection
        ' 1. specify the number of items
        '****************************************
        InitializeDiskpartCreateVolumeRAIDData.Count = 2
        ' Upper bound 1 for the two items counted above.
        ReDim InitializeDiskpartCreateVolumeRAIDData.Item(1)

        With InitializeDiskpartCreateVolumeRAIDData
            ' 2. Specify the extraction line
            '****************************************
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 marks no starting selection among indexes 0 and 1.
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
                .DisplayName = "Disks"
                .Switch = "disk="
                .ConcatenateTextValueToPrevText = True
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With
        End With
    End Function
End Module
