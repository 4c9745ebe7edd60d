''' <summary>
''' Builds the parameter list for the add-disk command: one required text-box item tied to the disk=
''' switch, in a collection flagged as the end of its branch.
''' </summary>
Module Diskpart_AddDisk
    ''' <summary>
    ''' The function name doubles as the return variable and is filled in without New, which only
    ''' works because MyCommandItemCollection is a structure.
    ''' </summary>
    Public Function InitializeDiskpartAddDiskData() As MyCommandItemCollection
        ' 1. specify the number of items
        '****************************************
        InitializeDiskpartAddDiskData.Count = 1
        ' Upper bound 0 yields one element, matching Count = 1.
        ReDim InitializeDiskpartAddDiskData.Item(0)

        With InitializeDiskpartAddDiskData
            ' 2. Specify the extraction line
            '****************************************
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            ' 3. materialize each item
            '****************************************
            With .Item(0)
                .Index = 0
                .DisplayName = "Disk"
                .Switch = "disk="
                .ConcatenateTextValueToPrevText = True
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 4
            End With
        End With
    End Function
End Module
