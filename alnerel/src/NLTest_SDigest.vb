''' <summary>
''' Builds the input items for the "/sdigest:" command: the shared server item, a required, quoted
''' "Message" text box carrying the "/sdigest:" switch, and a quoted "RID (Hex)" text box carrying
''' "/rid:". No shared domain item is added; the message item itself holds the command switch. Both
''' counters are raised before each item, so the three items get indexes 0 to 2 and syntax positions
''' 2 to 4. Both text boxes use the first background colour group.
''' </summary>
Module NLTest_SDigest

    Public Function InitializeNLTestSDigestData() As MyCommandItemCollection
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
        ' The counter values replace whatever the shared builder set for Index and SyntaxPosition.
        MyCommandItemCollection.Item(intMyCommandItemIndex).SyntaxPosition = intMyCommandItemSyntaxPosition

        '   MESSAGE
        intMyCommandItemIndex += 1
        intMyCommandItemSyntaxPosition += 1
        objMyCommandItem = InitializeMyCommandItem()
        objMyCommandItem.Index = intMyCommandItemIndex
        objMyCommandItem.DisplayName = "Message"
        objMyCommandItem.Switch = "/sdigest:"
        ' Of the two text boxes built here, only Message is flagged IsRequired.
        objMyCommandItem.IsRequired = True
        objMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        objMyCommandItem.AutoQuote = True
        ' Both text boxes here set this flag together with a switch that ends in a colon.
        objMyCommandItem.ConcatenateTextValueToPrevText = True
        objMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        objMyCommandItem.SyntaxPosition = intMyCommandItemSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(intMyCommandItemIndex)
        MyCommandItemCollection.Item(intMyCommandItemIndex) = objMyCommandItem

        '   RID
        intMyCommandItemIndex += 1
        intMyCommandItemSyntaxPosition += 1
        objMyCommandItem = InitializeMyCommandItem()
        objMyCommandItem.Index = intMyCommandItemIndex
        objMyCommandItem.DisplayName = "RID (Hex)"
        objMyCommandItem.Switch = "/rid:"
        objMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        ' RID is not marked required here, so it keeps the IsRequired value given by
        ' InitializeMyCommandItem.
        objMyCommandItem.AutoQuote = True
        objMyCommandItem.ConcatenateTextValueToPrevText = True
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
