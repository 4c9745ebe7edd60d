''' <summary>
''' Builds the value level under "set srchlist=": one required text box for the search list, held in
''' a one-slot collection marked as the end of its branch.
''' </summary>
Module NSLookup_Set_SearchList


    Public Function InitializeNSLookupSetSearchListData() As MyCommandItemCollection

        Dim MyCommandItemCollectionWk As New MyCommandItemCollection

        '------------------------------------------------------
        MyCommandItemCollectionWk.Count = 1
        ' Count is set before this line so that the bound Count - 1 is 0, giving room for exactly
        ' the one item below.
        ReDim MyCommandItemCollectionWk.Item(MyCommandItemCollectionWk.Count - 1)
        MyCommandItemCollectionWk.ExtractDataOfSelectedItemOnly = False
        MyCommandItemCollectionWk.IsEndOfBranch = True
        MyCommandItemCollectionWk.CurrentlySelectedItemIndex = -1
        '-------------------------------------------------------------------------------------------
        Dim MyCommandItem As New MyCommandItem

        MyCommandItem.Index = 0
        MyCommandItem.DisplayName = "Search List"

        ' The whole list is entered as one string in a single text box, and nothing in this data
        ' splits or checks it.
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
