''' <summary>
''' Builds the leaf collection for deleting an association: a required extension text box followed
''' by a read-only, pre-checked "= " entry, both colored as item group 2. The syntax counter starts
''' at 2 and is pre-incremented, so the two fields land at positions 3 and 4, after the parent
''' menu's position 2.
''' </summary>
Module Assoc_Delete
    Function InitializeAssocDeleteData() As MyCommandItemCollection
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
        iTmpItem.IsRequired = True
        iTmpItem.InputControlType = InputControlTypeEnum.TextBox
        iTmpItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        iTmpItem.SyntaxPosition = iTmpSyntaxPos
        ReDim Preserve oRet.Item(iTmpIndex)
        oRet.Item(iTmpIndex) = iTmpItem

        iTmpItem = InitializeMyCommandItem()
        iTmpIndex += 1 : iTmpSyntaxPos += 1
        iTmpItem.Index = iTmpIndex
        iTmpItem.DisplayName = "Delete"
        ' The dependency string starts with the extension item's text. The "= " value is flagged
        ' to concatenate onto the previous text.
        iTmpItem.DependencyPolicies = "Extension(.ext)^14~24"
        iTmpItem.TextValue = "= "
        iTmpItem.IsCheckedInListview = True
        iTmpItem.IsReadOnly = True
        iTmpItem.InputControlType = InputControlTypeEnum.TextBox
        iTmpItem.ConcatenateTextValueToPrevText = True
        iTmpItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        iTmpItem.SyntaxPosition = iTmpSyntaxPos
        ReDim Preserve oRet.Item(iTmpIndex)
        oRet.Item(iTmpIndex) = iTmpItem

        ' Two items at indices 0 and 1 give a Count of 2.
        oRet.Count = iTmpIndex + 1

        Return oRet
    End Function
End Module
