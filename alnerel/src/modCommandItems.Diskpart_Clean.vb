''' <summary>
''' Builds the parameter list for the clean command: a single optional check box with the switch
''' all, in a collection marked as the end of its branch.
''' </summary>
Module Diskpart_Clean
    Public Function InitializeDiskpartCleanData() As MyCommandItemCollection
        ' 1. specify the number of items
        '****************************************
        InitializeDiskpartCleanData.Count = 1
        ' Upper bound 0 leaves room for exactly the one item counted above.
        ReDim InitializeDiskpartCleanData.Item(0)

        With InitializeDiskpartCleanData
            ' 2. Specify the extraction line
            '****************************************
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            ' 3. materialize each item
            '****************************************
            With .Item(0)
                .Index = 0
                .DisplayName = "All"
                .Switch = "all"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                ' Same SyntaxPosition 4 as the first parameter in the other single-level command
                ' collections here.
                .SyntaxPosition = 4
            End With
        End With
    End Function
End Module
