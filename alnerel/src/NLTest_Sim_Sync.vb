''' <summary>
''' Builds the items for the "/sim_sync:" command: the shared server item, the shared domain item
''' given the "/sim_sync:" switch, and a required, quoted "Machine name" text box. The index counter
''' starts at -1 and the syntax counter at 1, and both are raised before each item. That places the
''' items at indexes 0 to 2 with syntax positions 2 to 4. Count is derived from the last index after
''' the array has grown to hold all three items.
''' </summary>
Module NLTest_Sim_Sync

    Public Function InitializeNLTestSim_SyncData() As MyCommandItemCollection
        Dim MyCommandItemCollection As New MyCommandItemCollection()

        With MyCommandItemCollection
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
        ReDim Preserve MyCommandItemCollection.Item(intMyCommandItemIndex)
        MyCommandItemCollection.Item(intMyCommandItemIndex) = InitializeNLTestServerSharedSwitchData()
        MyCommandItemCollection.Item(intMyCommandItemIndex).Index = intMyCommandItemIndex
        ' The counter values replace the Index and SyntaxPosition set by the shared builder.
        MyCommandItemCollection.Item(intMyCommandItemIndex).SyntaxPosition = intMyCommandItemSyntaxPosition

        '   SHARED SWITCH: Domain switch
        '-==========================================-
        intMyCommandItemIndex += 1
        intMyCommandItemSyntaxPosition += 1
        ReDim Preserve MyCommandItemCollection.Item(intMyCommandItemIndex)
        MyCommandItemCollection.Item(intMyCommandItemIndex) = INitializeNLTestDomainSharedSwitchData()
        MyCommandItemCollection.Item(intMyCommandItemIndex).Index = intMyCommandItemIndex
        ' The shared domain item is given this command's switch only after it is built and stored.
        MyCommandItemCollection.Item(intMyCommandItemIndex).Switch = "/sim_sync:"
        MyCommandItemCollection.Item(intMyCommandItemIndex).SyntaxPosition = intMyCommandItemSyntaxPosition

        '   MACHINE NAME
        '-==========================================-
        intMyCommandItemIndex += 1
        intMyCommandItemSyntaxPosition += 1
        objMyCommandItem = InitializeMyCommandItem()
        objMyCommandItem.Index = intMyCommandItemIndex
        ' Machine name sets no Switch and no ConcatenateTextValueToPrevText. It follows the domain
        ' item that carries "/sim_sync:".
        objMyCommandItem.DisplayName = "Machine name"
        objMyCommandItem.IsRequired = True
        objMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        objMyCommandItem.AutoQuote = True
        objMyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        ' Index 2 and syntax position 4.
        objMyCommandItem.SyntaxPosition = intMyCommandItemSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(intMyCommandItemIndex)
        MyCommandItemCollection.Item(intMyCommandItemIndex) = objMyCommandItem


        ' The final index of 2 gives a Count of 3.
        MyCommandItemCollection.Count = intMyCommandItemIndex + 1
        Return MyCommandItemCollection
    End Function

End Module
