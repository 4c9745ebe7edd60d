''' <summary>
''' Builds the items for the "/time:" command: the shared server item and two required, quoted
''' hexadecimal text boxes. The least significant long word comes first and the most significant
''' second. Only the first of the pair carries the "/time:" switch and
''' ConcatenateTextValueToPrevText; the second has neither. The pair's array order and their syntax
''' positions, 3 then 4, follow from the order of the blocks, so swapping the blocks would swap the
''' two words' positions.
''' </summary>
Module NLTest_Time

    Public Function InitializeNLTestTimeData() As MyCommandItemCollection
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
        ' The shared item takes index 0 and syntax position 2 from the counters.
        MyCommandItemCollection.Item(intMyCommandItemIndex).SyntaxPosition = intMyCommandItemSyntaxPosition

        '   LSW
        '-==========================================-
        intMyCommandItemIndex += 1
        intMyCommandItemSyntaxPosition += 1
        objMyCommandItem = InitializeMyCommandItem()
        objMyCommandItem.Index = intMyCommandItemIndex
        objMyCommandItem.DisplayName = "Least Significant Long Word (Hex)"
        objMyCommandItem.Switch = "/time:"
        objMyCommandItem.IsRequired = True
        objMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        objMyCommandItem.AutoQuote = True
        ' This flag is set only on the item that holds the "/time:" switch.
        objMyCommandItem.ConcatenateTextValueToPrevText = True
        objMyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        ' Index 1 and syntax position 3.
        objMyCommandItem.SyntaxPosition = intMyCommandItemSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(intMyCommandItemIndex)
        MyCommandItemCollection.Item(intMyCommandItemIndex) = objMyCommandItem

        '   MSW
        '-==========================================-
        intMyCommandItemIndex += 1
        intMyCommandItemSyntaxPosition += 1
        objMyCommandItem = InitializeMyCommandItem()
        objMyCommandItem.Index = intMyCommandItemIndex
        objMyCommandItem.DisplayName = "Most Significant Long Word (Hex)"
        ' The most significant word is required too, though it has no switch of its own.
        objMyCommandItem.IsRequired = True
        objMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        objMyCommandItem.AutoQuote = True
        objMyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        ' Index 2 and syntax position 4, one past the least significant word.
        objMyCommandItem.SyntaxPosition = intMyCommandItemSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(intMyCommandItemIndex)
        MyCommandItemCollection.Item(intMyCommandItemIndex) = objMyCommandItem
        
        ' The last index of 2 gives a Count of 3.
        MyCommandItemCollection.Count = intMyCommandItemIndex + 1
        Return MyCommandItemCollection
    End Function

End Module
