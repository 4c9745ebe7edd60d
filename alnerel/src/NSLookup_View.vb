''' <summary>
''' Builds the value level for the nslookup "view" command: a one-slot collection, marked as the end
''' of its branch, holding a required text box for a file name with a file-open browse dialog
''' attached. Unlike the "set" value items, this item leaves ConcatenateTextValueToPrevText unset.
''' </summary>
Module NSLookup_View

    Public Function InitializeNSLookupViewData() As MyCommandItemCollection

        Dim MyCommandItemCollectionWk As New MyCommandItemCollection

        '------------------------------------------------------
        MyCommandItemCollectionWk.Count = 1
        ' Count 1 gives a ReDim bound of 0, so the array holds just the one item stored below.
        ReDim MyCommandItemCollectionWk.Item(MyCommandItemCollectionWk.Count - 1)
        MyCommandItemCollectionWk.ExtractDataOfSelectedItemOnly = False
        MyCommandItemCollectionWk.IsEndOfBranch = True
        MyCommandItemCollectionWk.CurrentlySelectedItemIndex = -1
        '-------------------------------------------------------------------------------------------
        Dim MyCommandItem As New MyCommandItem

        MyCommandItem.Index = 0
        MyCommandItem.DisplayName = "File"

        MyCommandItem.InputControlType = Declarations.InputControlTypeEnum.TextBox
        ' Only this item in these files has a browse dialog. The "set" values are typed in or
        ' picked from a combo box.
        MyCommandItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen

        MyCommandItem.IsRequired = True
        MyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' This reuses the ParameterPosition value declared alongside the "set" options, so the
        ' file name takes the slot after the command keyword.
        MyCommandItem.SyntaxPosition = SyntaxPositionConst.ParameterPosition

        MyCommandItemCollectionWk.Item(0) = MyCommandItem


        '---------------------------------------------------------
        Return MyCommandItemCollectionWk
    End Function


End Module
