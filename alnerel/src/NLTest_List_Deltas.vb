''' <summary>
''' Builds the collection for the "/list_deltas:" form from the shared server entry and one required
''' file-name text box, appended with the same grow-then-assign steps as the other builders.
''' </summary>
Module NLTest_List_Deltas
    Public Function InitializeNLTestList_DeltasData() As MyCommandItemCollection

        InitializeNLTestList_DeltasData.ExtractDataOfSelectedItemOnly = False  'True if command may contain sub-commands
        InitializeNLTestList_DeltasData.IsEndOfBranch = (Not InitializeNLTestList_DeltasData.ExtractDataOfSelectedItemOnly)
        InitializeNLTestList_DeltasData.CurrentlySelectedItemIndex = -1
        Dim ItemTemp As New MyCommandItem
        Dim ItemIndex = -1
        Dim globalSyntaxPosition = 1

        ItemIndex = ItemIndex + 1 : globalSyntaxPosition = globalSyntaxPosition + 1
        ReDim Preserve InitializeNLTestList_DeltasData.Item(ItemIndex)
        InitializeNLTestList_DeltasData.Item(ItemIndex) = _NLTest_server_Shared_Switch.InitializeNLTestServerSharedSwitchData()
        InitializeNLTestList_DeltasData.Item(ItemIndex).Index = ItemIndex  'Index represent the number of the array of sub-items under item class
        ' The server entry gets Index 0 and SyntaxPosition 2.
        InitializeNLTestList_DeltasData.Item(ItemIndex).SyntaxPosition = globalSyntaxPosition

        ItemTemp = InitializeMyCommandItem()
        ' The file-name box is the second entry: Index 1, SyntaxPosition 3.
        ItemIndex = ItemIndex + 1 : globalSyntaxPosition = globalSyntaxPosition + 1
        ItemTemp.Index = ItemIndex
        ItemTemp.DisplayName = "File Name"
        ItemTemp.Switch = "/list_deltas:"
        ' FileOpen is the browse dialog type here, where the find-user builder uses Users; this
        ' entry is also the only one marked IsRequired.
        ItemTemp.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        ItemTemp.IsRequired = True
        ItemTemp.InputControlType = InputControlTypeEnum.TextBox
        ItemTemp.AutoQuote = True
        ItemTemp.ConcatenateTextValueToPrevText = True
        ItemTemp.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        ItemTemp.SyntaxPosition = globalSyntaxPosition
        ReDim Preserve InitializeNLTestList_DeltasData.Item(ItemIndex)
        InitializeNLTestList_DeltasData.Item(ItemIndex) = ItemTemp


        ' ItemIndex ends at 1, giving Count 2, the length of the Item array.
        InitializeNLTestList_DeltasData.Count = ItemIndex + 1

    End Function
End Module
