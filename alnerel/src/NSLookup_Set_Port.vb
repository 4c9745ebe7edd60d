''' <summary>
''' Builds the single required text box that follows "set port=" and wraps it in a one-slot
''' collection marked as the end of its branch.
''' </summary>
Module NSLookup_Set_Port


    Public Function InitializeNSLookupSetPortData() As MyCommandItemCollection

        Dim MyCommandItemCollectionWk As New MyCommandItemCollection

        '------------------------------------------------------
        MyCommandItemCollectionWk.Count = 1
        ' The bound comes from Count, so Count 1 yields only slot 0, the slot filled below.
        ReDim MyCommandItemCollectionWk.Item(MyCommandItemCollectionWk.Count - 1)
        MyCommandItemCollectionWk.ExtractDataOfSelectedItemOnly = False
        MyCommandItemCollectionWk.IsEndOfBranch = True
        MyCommandItemCollectionWk.CurrentlySelectedItemIndex = -1
        '-------------------------------------------------------------------------------------------
        Dim MyCommandItem As New MyCommandItem

        MyCommandItem.Index = 0
        MyCommandItem.DisplayName = "Port"

        ' A plain text box, so this data does not restrict the entry to digits or to a valid port
        ' range.
        MyCommandItem.InputControlType = Declarations.InputControlTypeEnum.TextBox
        MyCommandItem.IsRequired = True
        MyCommandItem.ConcatenateTextValueToPrevText = True
        MyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' ParameterPosition places the typed port one syntax slot after the "port=" keyword.
        MyCommandItem.SyntaxPosition = SyntaxPositionConst.ParameterPosition

        MyCommandItemCollectionWk.Item(0) = MyCommandItem



        '---------------------------------------------------------
        Return MyCommandItemCollectionWk
    End Function


End Module
