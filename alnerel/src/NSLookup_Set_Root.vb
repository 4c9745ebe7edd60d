''' <summary>
''' Builds the value level under "set root=": a single required text box labelled Name in a one-slot
''' collection that ends its branch.
''' </summary>
Module NSLookup_Set_Root


    Public Function InitializeNSLookupSetRootData() As MyCommandItemCollection

        Dim MyCommandItemCollectionWk As New MyCommandItemCollection

        '------------------------------------------------------
        MyCommandItemCollectionWk.Count = 1
        ' Count 1 yields a ReDim bound of 0, so the array fits exactly the one item assigned at
        ' the end.
        ReDim MyCommandItemCollectionWk.Item(MyCommandItemCollectionWk.Count - 1)
        MyCommandItemCollectionWk.ExtractDataOfSelectedItemOnly = False
        MyCommandItemCollectionWk.IsEndOfBranch = True
        MyCommandItemCollectionWk.CurrentlySelectedItemIndex = -1
        '-------------------------------------------------------------------------------------------
        Dim MyCommandItem As New MyCommandItem

        MyCommandItem.Index = 0
        ' The label matches the Domain value item. Only the parent's "root=" keyword tells the two
        ' apart.
        MyCommandItem.DisplayName = "Name"

        MyCommandItem.InputControlType = Declarations.InputControlTypeEnum.TextBox
        MyCommandItem.IsRequired = True
        MyCommandItem.ConcatenateTextValueToPrevText = True
        MyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' ParameterPosition puts the server name one syntax slot after "root=".
        MyCommandItem.SyntaxPosition = SyntaxPositionConst.ParameterPosition

        MyCommandItemCollectionWk.Item(0) = MyCommandItem



        '---------------------------------------------------------
        Return MyCommandItemCollectionWk
    End Function


End Module
