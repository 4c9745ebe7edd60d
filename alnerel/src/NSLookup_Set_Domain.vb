''' <summary>
''' Builds the value level under "set domain=": a one-slot collection, marked as the end of its
''' branch, that holds a required text box for the domain name.
''' </summary>
Module NSLookup_Set_Domain


    Public Function InitializeNSLookupSetDomainData() As MyCommandItemCollection

        Dim MyCommandItemCollectionWk As New MyCommandItemCollection

        '------------------------------------------------------
        MyCommandItemCollectionWk.Count = 1
        ' Count is set first, and the ReDim bound is derived as Count - 1. With Count 1 the array
        ' holds only slot 0, which the item below fills.
        ReDim MyCommandItemCollectionWk.Item(MyCommandItemCollectionWk.Count - 1)
        MyCommandItemCollectionWk.ExtractDataOfSelectedItemOnly = False
        MyCommandItemCollectionWk.IsEndOfBranch = True
        ' -1 is outside the single valid slot, so no item starts out referenced.
        MyCommandItemCollectionWk.CurrentlySelectedItemIndex = -1
        '-------------------------------------------------------------------------------------------
        Dim MyCommandItem As New MyCommandItem

        MyCommandItem.Index = 0
        MyCommandItem.DisplayName = "Name"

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
