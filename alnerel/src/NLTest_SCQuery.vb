Module NLTest_SCQuery
    ''' <summary>
    ''' Options under Query, built the same way as under Change pwd. The server item is at
    ''' SyntaxPosition 2, the domain item at 3 with switch /sc_query:, and Count is 2.
    ''' </summary>
    Public Function InitializeNLTestSCQueryData() As MyCommandItemCollection

        InitializeNLTestSCQueryData.ExtractDataOfSelectedItemOnly = False  'True if command may contain sub-commands
        InitializeNLTestSCQueryData.IsEndOfBranch = (Not InitializeNLTestSCQueryData.ExtractDataOfSelectedItemOnly)
        InitializeNLTestSCQueryData.CurrentlySelectedItemIndex = -1
        Dim ItemTemp As New MyCommandItem
        Dim ItemIndex = -1
        Dim globalSyntaxPosition = 1 'This is important, so the Sub-Comands will be correctly positioned in fixed location form
        ItemIndex = ItemIndex + 1 : globalSyntaxPosition = globalSyntaxPosition + 1

        ReDim Preserve InitializeNLTestSCQueryData.Item(ItemIndex)
        InitializeNLTestSCQueryData.Item(ItemIndex) = _NLTest_server_Shared_Switch.InitializeNLTestServerSharedSwitchData()
        InitializeNLTestSCQueryData.Item(ItemIndex).Index = ItemIndex  'Index represent the number of the array of sub-items under item class
        InitializeNLTestSCQueryData.Item(ItemIndex).SyntaxPosition = globalSyntaxPosition

        ItemIndex = ItemIndex + 1 : globalSyntaxPosition = globalSyntaxPosition + 1

        ReDim Preserve InitializeNLTestSCQueryData.Item(ItemIndex)
        InitializeNLTestSCQueryData.Item(ItemIndex) = _NLTest_Domain_Shared_Switch.InitializeNLTestDomainSharedSwitchData()
        InitializeNLTestSCQueryData.Item(ItemIndex).Index = ItemIndex  'Index represent the number of the array of sub-items under item class
        ' The same ordering rule applies: this is set only after the element has been replaced by
        ' the shared domain item.
        InitializeNLTestSCQueryData.Item(ItemIndex).Switch = "/sc_query:"
        InitializeNLTestSCQueryData.Item(ItemIndex).SyntaxPosition = globalSyntaxPosition

        InitializeNLTestSCQueryData.Count = ItemIndex + 1

    End Function
End Module
