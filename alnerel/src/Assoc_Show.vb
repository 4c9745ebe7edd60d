''' <summary>
''' Builds the leaf collection for showing associations: a single extension text box at syntax
''' position 3, just after the parent menu's position 2. Unlike the Delete branch, IsRequired is not
''' set on it.
''' </summary>
Module Assoc_Show
    Function InitializeAssocShowData() As MyCommandItemCollection
        Dim oRet As New MyCommandItemCollection()
        oRet.ExtractDataOfSelectedItemOnly = False
        oRet.IsEndOfBranch = True
        oRet.CurrentlySelectedItemIndex = -1

        Dim iTmpItem As New MyCommandItem()
        Dim iTmpIndex As Integer = -1, iTmpSyntaxPos As Integer = 2

        iTmpItem = InitializeMyCommandItem()
        iTmpIndex += 1 : iTmpSyntaxPos += 1
        iTmpItem.Index = iTmpIndex
        iTmpItem.DisplayName = "Extension (.ext)"
        iTmpItem.InputControlType = InputControlTypeEnum.TextBox
        iTmpItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        iTmpItem.SyntaxPosition = iTmpSyntaxPos
        ReDim Preserve oRet.Item(iTmpIndex)
        oRet.Item(iTmpIndex) = iTmpItem


        ' Only index 0 is filled, so Count is 1.
        oRet.Count = iTmpIndex + 1

        Return oRet
    End Function
End Module
