''' <summary>
''' Builds the parameter list for the automount command as one combo box whose three choices each
''' carry their own switch text; the item itself sets no Switch, so the chosen entry supplies it.
''' </summary>
Module Diskpart_AutoMount
    Public Function InitializeDiskpartAutoMountData() As MyCommandItemCollection
        ' 1. specify the number of items
        '****************************************
        InitializeDiskpartAutoMountData.Count = 1
        ReDim InitializeDiskpartAutoMountData.Item(0)

        With InitializeDiskpartAutoMountData
            ' 2. Specify the extraction line
            '****************************************
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 lies below every valid index, so no item starts selected.
            .CurrentlySelectedItemIndex = -1

            ' 3. materialize each item
            '****************************************
            With .Item(0)
                .Index = 0
                .DisplayName = "Setting"
                .InputControlType = InputControlTypeEnum.ComboBox
                ' Count 3 with ReDim upper bound 2 gives entries 0 to 2; adding a choice means
                ' raising both numbers together.
                .ComboBoxItems.Count = 3
                ReDim .ComboBoxItems.Item(2)
                .ComboBoxItems.Item(0).DisplayName = "Enable"
                .ComboBoxItems.Item(0).Switch = "enable"
                .ComboBoxItems.Item(1).DisplayName = "Disable"
                .ComboBoxItems.Item(1).Switch = "disable"
                .ComboBoxItems.Item(2).DisplayName = "Scrub"
                .ComboBoxItems.Item(2).Switch = "scrub"
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 4
            End With
        End With
    End Function
End Module
