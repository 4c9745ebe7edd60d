''' <summary>
''' Builds the parameter list for creating a simple volume: size and disk text boxes, auto-quoted,
''' at SyntaxPosition 6 and 7, in a collection flagged as the end of its branch. Unlike the RAID and
''' stripe lists, the disk item is labeled in the singular and is not required.
''' </summary>
Module Diskpart_Create_Volume_Simple
    Public Function InitializeDiskpartCreateVolumeSimpleData() As MyCommandItemCollection
        ' 1. specify the number of items
        '****************************************
        InitializeDiskpartCreateVolumeSimpleData.Count = 2
        ' ReDim to upper bound 1 provides the two items Count announces.
        ReDim InitializeDiskpartCreateVolumeSimpleData.Item(1)

        With InitializeDiskpartCreateVolumeSimpleData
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
                .DisplayName = "Disk"
                ' Same disk= switch as the required Disks items elsewhere, but IsRequired is left
                ' unset here.
                .Switch = "disk="
                .ConcatenateTextValueToPrevText = True
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With
        End With
    End Function
End Module
