''' <summary>
''' Builds the two-item option list for the secedit Validate action: a required template path and
''' help, at SyntaxPosition 3 and 4.
''' </summary>
Module SecEdit_Validate
    Public Function InitializeSecEditValidateData() As MyCommandItemCollection
        Dim Result As New MyCommandItemCollection
        ' Count of 2 sizes the array to slots 0 and 1.
        Result.Count = 2
        ReDim Result.Item(Result.Count - 1)
        Result.ExtractDataOfSelectedItemOnly = False
        Result.IsEndOfBranch = True
        Result.CurrentlySelectedItemIndex = -1
        Dim newItem As MyCommandItem = Nothing
        newItem.Index = 0
        ' This item sets no Switch field, unlike every option in the other SecEdit
        ' sub-collections, so Switch keeps its default value.
        newItem.DisplayName = "Security Template File Name"
        newItem.InputControlType = InputControlTypeEnum.TextBox
        newItem.AutoQuote = True
        newItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        newItem.IsRequired = True
        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = 3
        Result.Item(0) = newItem
        Dim newItem2 As MyCommandItem = Nothing
        newItem2.Index = 1
        newItem2.DisplayName = "Help"
        newItem2.Switch = "/?"
        newItem2.ExecuteOnDBLClick = True
        newItem2.PermanentBgColor = globalHelpItemBackgroundColoR_
        newItem2.IsHelpItem = True
        newItem2.SyntaxPosition = 4
        Result.Item(1) = newItem2
        Return Result
    End Function

End Module
