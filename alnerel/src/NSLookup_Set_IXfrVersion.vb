''' <summary>
''' Supplies the value for "set ixfrver=": one required text box labelled Version, placed in a
''' collection that is flagged as a branch end and starts with no selection.
''' </summary>
Module NSLookup_Set_IXfrVersion


    Public Function InitializeNSLookupSetIXfrVersionData() As MyCommandItemCollection

        Dim MyCommandItemCollectionWk As New MyCommandItemCollection

        '------------------------------------------------------
        MyCommandItemCollectionWk.Count = 1
        ' Count 1 makes the bound 0, so the array has exactly one slot. A second item would need
        ' Count raised to 2 before this line.
        ReDim MyCommandItemCollectionWk.Item(MyCommandItemCollectionWk.Count - 1)
        MyCommandItemCollectionWk.ExtractDataOfSelectedItemOnly = False
        MyCommandItemCollectionWk.IsEndOfBranch = True
        MyCommandItemCollectionWk.CurrentlySelectedItemIndex = -1
        '-------------------------------------------------------------------------------------------
        Dim MyCommandItem As New MyCommandItem

        ' Index 0 matches the slot the item is stored in at the end of this function.
        MyCommandItem.Index = 0
        MyCommandItem.DisplayName = "Version"

        MyCommandItem.InputControlType = Declarations.InputControlTypeEnum.TextBox
        MyCommandItem.IsRequired = True
        MyCommandItem.ConcatenateTextValueToPrevText = True
        MyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCommandItem.SyntaxPosition = SyntaxPositionConst.ParameterPosition

        MyCommandItemCollectionWk.Item(0) = MyCommandItem



        '---------------------------------------------------------
        Return MyCommandItemCollectionWk
    End Function


End Module
