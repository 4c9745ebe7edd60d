''' <summary>
''' Builds the top-level secure-channel menu: four alternative entries, each naming one "/sc_..."
''' operation and carrying its own nested collection built by a separate module. Unlike the flat
''' option builders, it sets ExtractDataOfSelectedItemOnly True and writes each entry's fields
''' directly into the array slot instead of going through a temporary item. Every nested initializer
''' runs while this function runs, so building this collection builds the whole secure-channel tree.
''' </summary>
Module NLTest_SC
    Public Function InitializeNLTestSCData() As MyCommandItemCollection

        InitializeNLTestSCData.ExtractDataOfSelectedItemOnly = True  'True if command may contain sub-commands
        ' IsEndOfBranch is left unassigned here, whereas the DSGetDC, DSGetFTI, find-user,
        ' list-deltas, change-pwd and query builders all set it to True.
        InitializeNLTestSCData.CurrentlySelectedItemIndex = -1
        Dim ItemIndex = -1
        ' globalSyntaxPosition is never incremented in this function, so all four entries share
        ' position 3; the nested change-pwd and query collections also place their domain entry,
        ' with a colon-ended switch, at position 3.
        Dim globalSyntaxPosition = 3     'Only to make THE FIRST SUB-COMMANDS SYNTAX right.
        'Unlike other items which the Syntax is built after the user has selected which sub-command he wants, and normally starts with 1,
        'the FIRST SUB-COMMANDS SYNTAX must be hardcoded here, because it will be built as soon as the first level item is clicked.

        ItemIndex = ItemIndex + 1
        ReDim Preserve InitializeNLTestSCData.Item(ItemIndex)
        InitializeNLTestSCData.Item(ItemIndex).DisplayName = "Change pwd"
        InitializeNLTestSCData.Item(ItemIndex).FullName = "Change a secure channel password for a Domain on a Server"

        InitializeNLTestSCData.Item(ItemIndex).SyntaxPosition = globalSyntaxPosition
        InitializeNLTestSCData.Item(ItemIndex).Switch = "/sc_change_pwd"

        InitializeNLTestSCData.Item(ItemIndex).Index = ItemIndex
        ' The sub-collection is built immediately by its module, not when this entry is picked.
        InitializeNLTestSCData.Item(ItemIndex).SubCommandsCollection = NLTest_SCChange_Pwd.InitializeNLTestSCChange_PwdData()

        ItemIndex = ItemIndex + 1
        ReDim Preserve InitializeNLTestSCData.Item(ItemIndex)
        InitializeNLTestSCData.Item(ItemIndex).DisplayName = "Query"
        InitializeNLTestSCData.Item(ItemIndex).FullName = "Query secure channel for a Domain on a Server"

        InitializeNLTestSCData.Item(ItemIndex).SyntaxPosition = globalSyntaxPosition
        InitializeNLTestSCData.Item(ItemIndex).Switch = "/sc_query"

        InitializeNLTestSCData.Item(ItemIndex).Index = ItemIndex
        InitializeNLTestSCData.Item(ItemIndex).SubCommandsCollection = NLTest_SCQuery.InitializeNLTestSCQueryData()

        ItemIndex = ItemIndex + 1
        ReDim Preserve InitializeNLTestSCData.Item(ItemIndex)
        InitializeNLTestSCData.Item(ItemIndex).DisplayName = "Reset"
        InitializeNLTestSCData.Item(ItemIndex).FullName = "Reset secure channel for a Domain on a Server"

        InitializeNLTestSCData.Item(ItemIndex).SyntaxPosition = globalSyntaxPosition
        InitializeNLTestSCData.Item(ItemIndex).Switch = "/sc_reset"

        InitializeNLTestSCData.Item(ItemIndex).Index = ItemIndex
        InitializeNLTestSCData.Item(ItemIndex).SubCommandsCollection = NLTest_SCReset.InitializeNLTestSCResetData()

        ItemIndex = ItemIndex + 1
        ReDim Preserve InitializeNLTestSCData.Item(ItemIndex)
        InitializeNLTestSCData.Item(ItemIndex).DisplayName = "Verify"
        InitializeNLTestSCData.Item(ItemIndex).FullName = "Verify secure channel for a Domain on a Server"

        InitializeNLTestSCData.Item(ItemIndex).SyntaxPosition = globalSyntaxPosition
        InitializeNLTestSCData.Item(ItemIndex).Switch = "/sc_verify"

        InitializeNLTestSCData.Item(ItemIndex).Index = ItemIndex
        InitializeNLTestSCData.Item(ItemIndex).SubCommandsCollection = NLTest_SCVerify.InitializeNLTestSCVerifyData()

        ' Four entries are appended, so Count is 4.
        InitializeNLTestSCData.Count = ItemIndex + 1

    End Function
End Module
