''' <summary>
''' Builds four items for the "/whowill:" command. The shared server item comes first, then a
''' required, quoted "Domain" text box carrying the switch. Next is a required, quoted "User" text
''' box with the Users browse type, and last an "Iteration" text box not marked required here. No
''' shared domain item is used; the Domain text box holds the command switch itself. Both counters
''' are raised before each item, so the items get indexes 0 to 3 and syntax positions 2 to 5. Every
''' slot is added with ReDim Preserve, and Count is set from the final index once the array is full.
''' </summary>
Module NLTest_WhoWill

    Public Function InitializeNLTestWhoWillData() As MyCommandItemCollection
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

        '  DOMAIN 
        '-==========================================-
        intMyCommandItemIndex += 1
        intMyCommandItemSyntaxPosition += 1
        objMyCommandItem = InitializeMyCommandItem()
        objMyCommandItem.Index = intMyCommandItemIndex
        objMyCommandItem.DisplayName = "Domain"
        objMyCommandItem.Switch = "/whowill:"
        objMyCommandItem.IsRequired = True
        objMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        objMyCommandItem.AutoQuote = True
        ' Of the three text boxes, only Domain sets this flag, and it is the only one with a
        ' switch ending in a colon.
        objMyCommandItem.ConcatenateTextValueToPrevText = True
        objMyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        ' Domain is at index 1 with syntax position 3.
        objMyCommandItem.SyntaxPosition = intMyCommandItemSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(intMyCommandItemIndex)
        MyCommandItemCollection.Item(intMyCommandItemIndex) = objMyCommandItem

        '  USER 
        '-==========================================-
        intMyCommandItemIndex += 1
        intMyCommandItemSyntaxPosition += 1
        objMyCommandItem = InitializeMyCommandItem()
        objMyCommandItem.Index = intMyCommandItemIndex
        objMyCommandItem.DisplayName = "User"
        ' User sets no switch but does set the Users browse type.
        objMyCommandItem.BrowseDialogType = BrowseDialogTypeStruct.Users
        objMyCommandItem.IsRequired = True
        objMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        objMyCommandItem.AutoQuote = True
        objMyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        ' User is at index 2 with syntax position 4.
        objMyCommandItem.SyntaxPosition = intMyCommandItemSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(intMyCommandItemIndex)
        MyCommandItemCollection.Item(intMyCommandItemIndex) = objMyCommandItem

        '  ITERATION 
        '-==========================================-
        intMyCommandItemIndex += 1
        intMyCommandItemSyntaxPosition += 1
        objMyCommandItem = InitializeMyCommandItem()
        objMyCommandItem.Index = intMyCommandItemIndex
        objMyCommandItem.DisplayName = "Iteration"
        ' Iteration sets neither IsRequired nor a switch, so it keeps the values
        ' InitializeMyCommandItem gives for those.
        objMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        objMyCommandItem.AutoQuote = True
        objMyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        ' Iteration is at index 3 with syntax position 5.
        objMyCommandItem.SyntaxPosition = intMyCommandItemSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(intMyCommandItemIndex)
        MyCommandItemCollection.Item(intMyCommandItemIndex) = objMyCommandItem


        ' The last index of 3 gives a Count of 4.
        MyCommandItemCollection.Count = intMyCommandItemIndex + 1
        Return MyCommandItemCollection
    End Function

End Module
