''' <summary>
''' Builds the collection for the "/finduser:" form: the shared server entry followed by one
''' required text box for the user name, with no shared domain entry.
''' </summary>
Module NLTest_FindUser
    Public Function InitializeNLTestFindUserData() As MyCommandItemCollection

        InitializeNLTestFindUserData.ExtractDataOfSelectedItemOnly = False  'True if command may contain sub-commands
        InitializeNLTestFindUserData.IsEndOfBranch = (Not InitializeNLTestFindUserData.ExtractDataOfSelectedItemOnly)
        InitializeNLTestFindUserData.CurrentlySelectedItemIndex = -1
        Dim ItemTemp As New MyCommandItem
        Dim ItemIndex = -1
        Dim globalSyntaxPosition = 1

        ItemIndex = ItemIndex + 1 : globalSyntaxPosition = globalSyntaxPosition + 1
        ReDim Preserve InitializeNLTestFindUserData.Item(ItemIndex)
        ' Unlike the DSGetDC and DSGetFTI builders, no domain entry follows, so the user-name text
        ' box takes Index 1 and SyntaxPosition 3.
        InitializeNLTestFindUserData.Item(ItemIndex) = _NLTest_server_Shared_Switch.InitializeNLTestServerSharedSwitchData()
        InitializeNLTestFindUserData.Item(ItemIndex).Index = ItemIndex  'Index represent the number of the array of sub-items under item class
        InitializeNLTestFindUserData.Item(ItemIndex).SyntaxPosition = globalSyntaxPosition

        ItemTemp = InitializeMyCommandItem()
        ItemIndex = ItemIndex + 1 : globalSyntaxPosition = globalSyntaxPosition + 1
        ItemTemp.Index = ItemIndex
        ItemTemp.DisplayName = "User Name"
        ItemTemp.Switch = "/finduser:"
        ' This is the one entry here marked IsRequired, and the only one given a BrowseDialogType,
        ' set to Users.
        ItemTemp.BrowseDialogType = BrowseDialogTypeStruct.Users
        ItemTemp.IsRequired = True
        ItemTemp.InputControlType = InputControlTypeEnum.TextBox
        ItemTemp.AutoQuote = True
        ItemTemp.ConcatenateTextValueToPrevText = True
        ItemTemp.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        ItemTemp.SyntaxPosition = globalSyntaxPosition
        ReDim Preserve InitializeNLTestFindUserData.Item(ItemIndex)
        InitializeNLTestFindUserData.Item(ItemIndex) = ItemTemp
    

        ' Two entries are appended (server, user name), so Count is 2.
        InitializeNLTestFindUserData.Count = ItemIndex + 1

    End Function
End Module
