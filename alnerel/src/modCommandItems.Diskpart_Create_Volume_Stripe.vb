''' <summary>
''' Builds the parameter list for creating a striped volume: an optional size text box at position 6
''' and a required disks text box at position 7, both auto-quoted with '='-terminated switches. It
''' is identical to the RAID list, so edits meant for both must be made twice.
''' </summary>
Module Diskpart_Create_Volume_Stripe
    Public Function InitializeDiskpartCreateVolumeStripeData() As MyCommandItemCollection
        ' 1. specify the number of items
        '****************************************
        InitializeDiskpartCreateVolumeStripeData.Count = 2
        ' Two elements, indexes 0 and 1, matching Count = 2.
        ReDim InitializeDiskpartCreateVolumeStripeData.Item(1)

        With InitializeDiskpartCreateVolumeStripeData
            ' 2. Specify the extraction line
            '****************************************
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 selects none of the indexes 0 and 1.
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
                ' Of the two items only this one sets IsRequired.
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With
        End With
    End Function
End Module
