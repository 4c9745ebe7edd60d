''' <summary>
''' Builds the two-item collection for the "/user:" command: the shared server item and a required,
''' quoted "User Name" text box carrying the "/user:" switch. The user item also sets
''' BrowseDialogType to Users, and it uses the second background colour group. Both counters are
''' raised before each item, giving indexes 0 and 1 with syntax positions 2 and 3. Count is set from
''' the final index.
''' </summary>
Module NLTest_User

    Public Function InitializeNLTestUserData() As MyCommandItemCollection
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
        ' The counter values overwrite the Index and SyntaxPosition from the shared builder.
        MyCommandItemCollection.Item(intMyCommandItemIndex).SyntaxPosition = intMyCommandItemSyntaxPosition

        '   USER NAME
        '-==========================================-
        intMyCommandItemIndex += 1
        intMyCommandItemSyntaxPosition += 1
        objMyCommandItem = InitializeMyCommandItem()
        objMyCommandItem.Index = intMyCommandItemIndex
        objMyCommandItem.DisplayName = "User Name"
        objMyCommandItem.Switch = "/user:"
        ' The Users browse type is set alongside the text box input control.
        objMyCommandItem.BrowseDialogType = BrowseDialogTypeStruct.Users
        objMyCommandItem.IsRequired = True
        objMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        objMyCommandItem.AutoQuote = True
        objMyCommandItem.ConcatenateTextValueToPrevText = True
        objMyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        ' Index 1 and syntax position 3.
        objMyCommandItem.SyntaxPosition = intMyCommandItemSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(intMyCommandItemIndex)
        MyCommandItemCollection.Item(intMyCommandItemIndex) = objMyCommandItem


        ' The final index of 1 gives a Count of 2.
        MyCommandItemCollection.Count = intMyCommandItemIndex + 1
        Return MyCommandItemCollection
    End Function

End Module
