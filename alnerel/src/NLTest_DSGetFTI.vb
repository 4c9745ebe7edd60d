''' <summary>
''' Builds the collection for the "/dsgetfti:" form, reusing the shared server and domain entries
''' and adding one check box, all appended in the same grow-then-assign order as the other command
''' builders.
''' </summary>
Module NLTest_DSGetFTI
    Public Function InitializeNLTestDSGetFTIData() As MyCommandItemCollection

        InitializeNLTestDSGetFTIData.ExtractDataOfSelectedItemOnly = False  'True if command may contain sub-commands
        ' Derived as the negation of the flag above, so IsEndOfBranch comes out True for this
        ' list.
        InitializeNLTestDSGetFTIData.IsEndOfBranch = (Not InitializeNLTestDSGetFTIData.ExtractDataOfSelectedItemOnly)
        InitializeNLTestDSGetFTIData.CurrentlySelectedItemIndex = -1
        Dim ItemTemp As New MyCommandItem
        Dim ItemIndex = -1
        Dim globalSyntaxPosition = 1

        ItemIndex = ItemIndex + 1 : globalSyntaxPosition = globalSyntaxPosition + 1
        ReDim Preserve InitializeNLTestDSGetFTIData.Item(ItemIndex)
        InitializeNLTestDSGetFTIData.Item(ItemIndex) = _NLTest_server_Shared_Switch.InitializeNLTestServerSharedSwitchData()
        InitializeNLTestDSGetFTIData.Item(ItemIndex).Index = ItemIndex  'Index represent the number of the array of sub-items under item class
        InitializeNLTestDSGetFTIData.Item(ItemIndex).SyntaxPosition = globalSyntaxPosition

        ItemIndex = ItemIndex + 1 : globalSyntaxPosition = globalSyntaxPosition + 1
        ReDim Preserve InitializeNLTestDSGetFTIData.Item(ItemIndex)
        InitializeNLTestDSGetFTIData.Item(ItemIndex) = _NLTest_Domain_Shared_Switch.InitializeNLTestDomainSharedSwitchData()
        InitializeNLTestDSGetFTIData.Item(ItemIndex).Index = ItemIndex  'Index represent the number of the array of sub-items under item class
        InitializeNLTestDSGetFTIData.Item(ItemIndex).SyntaxPosition = globalSyntaxPosition
        ' Only the Switch text is changed on the shared domain entry, at Index 1 and
        ' SyntaxPosition 3, so it emits "/dsgetfti:" for this command.
        InitializeNLTestDSGetFTIData.Item(ItemIndex).Switch = "/dsgetfti:"

        ItemTemp = InitializeMyCommandItem()
        ' Update TDO is the third entry: Index 2, SyntaxPosition 4.
        ItemIndex = ItemIndex + 1 : globalSyntaxPosition = globalSyntaxPosition + 1
        ItemTemp.Index = ItemIndex
        ItemTemp.DisplayName = "Update TDO"
        ItemTemp.Switch = "/update_tdo"
        ItemTemp.InputControlType = InputControlTypeEnum.CheckBox
        ItemTemp.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        ItemTemp.SyntaxPosition = globalSyntaxPosition
        ReDim Preserve InitializeNLTestDSGetFTIData.Item(ItemIndex)
        InitializeNLTestDSGetFTIData.Item(ItemIndex) = ItemTemp

        ' Three entries are appended, so ItemIndex ends at 2 and Count becomes 3.
        InitializeNLTestDSGetFTIData.Count = ItemIndex + 1

    End Function
End Module
