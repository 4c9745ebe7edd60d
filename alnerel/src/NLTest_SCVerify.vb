''' <summary>
''' Builds the two-item collection for the "/sc_verify:" command: the shared server item and the
''' shared domain item. The server item sits at index 0 with syntax position 2. The domain item sits
''' at index 1 with syntax position 3, and its Switch is replaced with "/sc_verify:". Each array
''' slot is created with ReDim Preserve just before it is filled, and Count is derived from the
''' final index.
''' </summary>
Module NLTest_SCVerify

    Public Function InitializeNLTestSCVerifyData() As MyCommandItemCollection
        Dim MyCommandItemCollection As New MyCommandItemCollection()

        With MyCommandItemCollection
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' The index is -1, outside the array whose items start at 0, so no item begins
            ' selected.
            .CurrentlySelectedItemIndex = -1
        End With

        Dim objMyCommandItem As New MyCommandItem()

        Dim intMyCommandItemIndex As Integer = -1
        Dim intMyCommandItemSyntaxPosition As Integer = 1

        '   COMMON  
        '-==========================================-
        intMyCommandItemIndex += 1
        intMyCommandItemSyntaxPosition += 1
        ReDim Preserve MyCommandItemCollection.Item(intMyCommandItemIndex)
        MyCommandItemCollection.Item(intMyCommandItemIndex) = InitializeNLTestServerSharedSwitchData()
        MyCommandItemCollection.Item(intMyCommandItemIndex).Index = intMyCommandItemIndex
        ' The shared builder's own Index and SyntaxPosition are overwritten with this screen's
        ' counters.
        MyCommandItemCollection.Item(intMyCommandItemIndex).SyntaxPosition = intMyCommandItemSyntaxPosition

        '   SHARED: DOMAIN SWITCH
        '-==========================================-
        intMyCommandItemIndex += 1
        intMyCommandItemSyntaxPosition += 1
        ReDim Preserve MyCommandItemCollection.Item(intMyCommandItemIndex)
        MyCommandItemCollection.Item(intMyCommandItemIndex) = INitializeNLTestDomainSharedSwitchData()
        MyCommandItemCollection.Item(intMyCommandItemIndex).Index = intMyCommandItemIndex
        ' The switch text is set per command after the shared builder returns.
        MyCommandItemCollection.Item(intMyCommandItemIndex).Switch = "/sc_verify:"
        MyCommandItemCollection.Item(intMyCommandItemIndex).SyntaxPosition = intMyCommandItemSyntaxPosition


        ' The final index of 1 gives a Count of 2.
        MyCommandItemCollection.Count = intMyCommandItemIndex + 1
        Return MyCommandItemCollection
    End Function

End Module
