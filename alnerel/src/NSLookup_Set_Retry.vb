''' <summary>
''' Builds the value level under "set retry=": a one-slot collection, marked as a branch end, that
''' holds a required text box for the number of retries.
''' </summary>
Module NSLookup_Set_Retry


    Public Function InitializeNSLookupSetRetryData() As MyCommandItemCollection

        Dim MyCommandItemCollectionWk As New MyCommandItemCollection

        '------------------------------------------------------
        MyCommandItemCollectionWk.Count = 1
        ' The ReDim bound is taken from Count, so Count 1 gives the single slot 0 used below.
        ReDim MyCommandItemCollectionWk.Item(MyCommandItemCollectionWk.Count - 1)
        MyCommandItemCollectionWk.ExtractDataOfSelectedItemOnly = False
        MyCommandItemCollectionWk.IsEndOfBranch = True
        ' -1 is outside the valid slot 0, so nothing starts out selected.
        MyCommandItemCollectionWk.CurrentlySelectedItemIndex = -1
        '-------------------------------------------------------------------------------------------
        Dim MyCommandItem As New MyCommandItem

        MyCommandItem.Index = 0
        MyCommandItem.DisplayName = "Retries"

        ' Free text, so no numeric or range limit on the retry count is set in this data.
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
