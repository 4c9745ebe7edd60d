''' <summary>
''' Builds the items for the "/shutdown:" command: the shared server item, a required, quoted
''' "Reason" text box carrying the "/shutdown:" switch, and a "Seconds" text box with no switch of
''' its own. Both counters are raised before each item is stored, so indexes run 0 to 2 and syntax
''' positions run 2 to 4. Each slot is added with ReDim Preserve so earlier items survive the
''' growth. Count is set from the final index once all three items are in place.
''' </summary>
Module NLTest_Shutdown

    Public Function InitializeNLTestShutdownData() As MyCommandItemCollection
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
        ' The shared item takes this screen's counters: index 0, syntax position 2.
        MyCommandItemCollection.Item(intMyCommandItemIndex).SyntaxPosition = intMyCommandItemSyntaxPosition

        '   Reason
        '-==========================================-
        intMyCommandItemIndex += 1
        intMyCommandItemSyntaxPosition += 1
        objMyCommandItem = InitializeMyCommandItem()
        objMyCommandItem.Index = intMyCommandItemIndex
        objMyCommandItem.DisplayName = "Reason"
        objMyCommandItem.Switch = "/shutdown:"
        objMyCommandItem.IsRequired = True
        objMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        objMyCommandItem.AutoQuote = True
        objMyCommandItem.ConcatenateTextValueToPrevText = True
        objMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' Reason lands at index 1 with syntax position 3.
        objMyCommandItem.SyntaxPosition = intMyCommandItemSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(intMyCommandItemIndex)
        MyCommandItemCollection.Item(intMyCommandItemIndex) = objMyCommandItem
        
        ' Here the item is fetched before the counters are raised. That order is harmless, because
        ' the counters are read only after both increments.
        objMyCommandItem = InitializeMyCommandItem()
        intMyCommandItemIndex += 1
        intMyCommandItemSyntaxPosition += 1
        objMyCommandItem.Index = intMyCommandItemIndex
        ' Seconds sets no Switch, AutoQuote, IsRequired or ConcatenateTextValueToPrevText, so it
        ' keeps whatever InitializeMyCommandItem gives for those.
        objMyCommandItem.DisplayName = "Seconds"
        objMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        objMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' Index 2 and syntax position 4.
        objMyCommandItem.SyntaxPosition = intMyCommandItemSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(intMyCommandItemIndex)
        MyCommandItemCollection.Item(intMyCommandItemIndex) = objMyCommandItem


        ' The last index of 2 gives a Count of 3.
        MyCommandItemCollection.Count = intMyCommandItemIndex + 1
        Return MyCommandItemCollection
    End Function

End Module
