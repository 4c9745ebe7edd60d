''' <summary>
''' Builds the item collection for the "/sc_reset:" command: the shared server item, the shared
''' domain item given the "/sc_reset:" switch, and a "DC Name" text box. Two counters drive the
''' build. The array index starts at -1 and the syntax position starts at 1, and each is raised
''' before an item is added. So the items land at indexes 0, 1 and 2 with syntax positions 2, 3 and
''' 4. The array grows by one slot per item, and Count is set from the last index only after every
''' item is stored.
''' </summary>
Module NLTest_SCReset

    Public Function InitializeNLTestSCResetData() As MyCommandItemCollection
        Dim objMyCommandItemCollection As New MyCommandItemCollection()

        With objMyCommandItemCollection
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
        End With

        Dim objMyCommandItem As New MyCommandItem()
        
        Dim intMyCommandItemIndex As Integer = -1
        Dim intMyCommandItemSyntaxPosition As Integer = 1

        '   COMMON  
        '-==========================================-
        intMyCommandItemIndex += 1
        intMyCommandItemSyntaxPosition += 1
        ' The slot at the new index does not exist until the array grows, so this must come before
        ' the assignment; Preserve keeps the items already stored.
        ReDim Preserve objMyCommandItemCollection.Item(intMyCommandItemIndex)
        objMyCommandItemCollection.Item(intMyCommandItemIndex) = InitializeNLTestServerSharedSwitchData()
        ' Index and SyntaxPosition are set after the shared builder returns, so the stored item
        ' takes this screen's counter values.
        objMyCommandItemCollection.Item(intMyCommandItemIndex).Index = intMyCommandItemIndex
        objMyCommandItemCollection.Item(intMyCommandItemIndex).SyntaxPosition = intMyCommandItemSyntaxPosition

        '   SHARED: DOMAIN SWITCH
        '-==========================================-
        intMyCommandItemIndex += 1
        intMyCommandItemSyntaxPosition += 1
        ReDim Preserve objMyCommandItemCollection.Item(intMyCommandItemIndex)
        objMyCommandItemCollection.Item(intMyCommandItemIndex) = INitializeNLTestDomainSharedSwitchData()
        objMyCommandItemCollection.Item(intMyCommandItemIndex).Index = intMyCommandItemIndex
        ' The shared domain item gets the command-specific switch here, after it is built.
        objMyCommandItemCollection.Item(intMyCommandItemIndex).Switch = "/sc_reset:"
        objMyCommandItemCollection.Item(intMyCommandItemIndex).SyntaxPosition = intMyCommandItemSyntaxPosition

        '   DC Name
        intMyCommandItemIndex += 1
        intMyCommandItemSyntaxPosition += 1
        objMyCommandItem = InitializeMyCommandItem()
        objMyCommandItem.Index = intMyCommandItemIndex
        objMyCommandItem.DisplayName = "DC Name"
        ' The policy string starts with the same "/sc_reset:" text that was given as the Switch of
        ' the item just before.
        objMyCommandItem.DependencyPolicies = "/sc_reset:^14~24"
        objMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        objMyCommandItem.ConcatenateTextValueToPrevText = True
        objMyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        ' Index 2 and syntax position 4, from the third increment of each counter.
        objMyCommandItem.SyntaxPosition = intMyCommandItemSyntaxPosition
        ReDim Preserve objMyCommandItemCollection.Item(intMyCommandItemIndex)
        objMyCommandItemCollection.Item(intMyCommandItemIndex) = objMyCommandItem


        ' The last index of 2 gives a Count of 3, matching the three slots.
        objMyCommandItemCollection.Count = intMyCommandItemIndex + 1
        Return objMyCommandItemCollection
    End Function

End Module
