''' <summary>
''' Builds the parameter list for the assign command: drive-letter and mount-point text boxes, both
''' auto-quoted and optional. Each item's ExclusiveList names the other's switch, pairing them as
''' alternatives; only the mount point offers a folder browse dialog.
''' </summary>
Module Diskpart_Assign
    Public Function InitializeDiskpartAssignData() As MyCommandItemCollection
        ' 1. specify the number of items
        '****************************************
        InitializeDiskpartAssignData.Count = 2
        ' Upper bound 1 gives two elements, indexes 0 and 1, matching Count = 2; Index on each
        ' item repeats its array position.
        ReDim InitializeDiskpartAssignData.Item(1)

        With InitializeDiskpartAssignData
            ' 2. Specify the extraction line
            '****************************************
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            ' 3. materialize each item
            '****************************************
            With .Item(0)
                .Index = 0
                .DisplayName = "Drive Letter"
                .Switch = "letter="
                .ConcatenateTextValueToPrevText = True
                ' Must stay in step with the mount= switch below, and item 1's list must name
                ' letter= here; renaming either switch means editing both strings.
                .ExclusiveList = "mount=-"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 4
            End With
            With .Item(1)
                .Index = 1
                .DisplayName = "Mount Point"
                .Switch = "mount="
                .ExclusiveList = "letter=-"
                .ConcatenateTextValueToPrevText = True
                .BrowseDialogType = BrowseDialogTypeStruct.Folder
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 5
            End With
        End With
    End Function
End Module
