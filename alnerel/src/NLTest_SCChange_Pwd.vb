Module NLTest_SCChange_Pwd
    ''' <summary>
    ''' Options under Change pwd: the shared server item at SyntaxPosition 2, and the shared domain
    ''' item at 3 with its switch set to /sc_change_pwd:. Count ends at 2.
    ''' </summary>
    Public Function InitializeNLTestSCChange_PwdData() As MyCommandItemCollection

        InitializeNLTestSCChange_PwdData.ExtractDataOfSelectedItemOnly = False  'True if command may contain sub-commands
        InitializeNLTestSCChange_PwdData.IsEndOfBranch = (Not InitializeNLTestSCChange_PwdData.ExtractDataOfSelectedItemOnly)
        InitializeNLTestSCChange_PwdData.CurrentlySelectedItemIndex = -1
        Dim ItemTemp As New MyCommandItem
        Dim ItemIndex = -1
        Dim globalSyntaxPosition = 1 'This is important, so the Sub-Comands will be correctly positioned in fixed location form
        ItemIndex = ItemIndex + 1 : globalSyntaxPosition = globalSyntaxPosition + 1

        ReDim Preserve InitializeNLTestSCChange_PwdData.Item(ItemIndex)
        InitializeNLTestSCChange_PwdData.Item(ItemIndex) = _NLTest_server_Shared_Switch.InitializeNLTestServerSharedSwitchData()
        InitializeNLTestSCChange_PwdData.Item(ItemIndex).Index = ItemIndex  'Index represent the number of the array of sub-items under item class
        InitializeNLTestSCChange_PwdData.Item(ItemIndex).SyntaxPosition = globalSyntaxPosition

        ItemIndex = ItemIndex + 1 : globalSyntaxPosition = globalSyntaxPosition + 1

        ReDim Preserve InitializeNLTestSCChange_PwdData.Item(ItemIndex)
        InitializeNLTestSCChange_PwdData.Item(ItemIndex) = _NLTest_Domain_Shared_Switch.InitializeNLTestDomainSharedSwitchData()
        InitializeNLTestSCChange_PwdData.Item(ItemIndex).Index = ItemIndex  'Index represent the number of the array of sub-items under item class
        ' Set after the assignment two lines above, which replaces the whole element and would
        ' drop a switch set before it.
        InitializeNLTestSCChange_PwdData.Item(ItemIndex).Switch = "/sc_change_pwd:"
        InitializeNLTestSCChange_PwdData.Item(ItemIndex).SyntaxPosition = globalSyntaxPosition

        InitializeNLTestSCChange_PwdData.Count = ItemIndex + 1

    End Function
End Module
