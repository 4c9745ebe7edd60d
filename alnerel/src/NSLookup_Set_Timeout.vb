''' <summary>
''' Builds the value level under "set timeout=": a required text box labelled Seconds inside a
''' one-slot collection that ends its branch.
''' </summary>
Module NSLookup_Set_Timeout


    Public Function InitializeNSLookupSetTimeoutData() As MyCommandItemCollection

        Dim MyCommandItemCollectionWk As New MyCommandItemCollection

        '------------------------------------------------------
        MyCommandItemCollectionWk.Count = 1
        ' The bound is derived from Count, so Count 1 makes only slot 0, the slot filled at the
        ' end of the function.
        ReDim MyCommandItemCollectionWk.Item(MyCommandItemCollectionWk.Count - 1)
        MyCommandItemCollectionWk.ExtractDataOfSelectedItemOnly = False
        MyCommandItemCollectionWk.IsEndOfBranch = True
        ' -1 cannot index the single slot, so no item is referenced at first.
        MyCommandItemCollectionWk.CurrentlySelectedItemIndex = -1
        '-------------------------------------------------------------------------------------------
        Dim MyCommandItem As New MyCommandItem

        MyCommandItem.Index = 0
        MyCommandItem.DisplayName = "Seconds"

        ' Free text, so this data sets no numeric or range limit on the interval.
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
