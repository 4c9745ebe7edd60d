''' <summary>
''' Returns a one-item collection for a required setting typed into a text box at syntax position 4.
''' </summary>
Module NSLookup_Set_Class
    Function InitializeNSLookupSetClassData() As MyCommandItemCollection
        Dim ReturnCommandItemCollection As MyCommandItemCollection
        ReturnCommandItemCollection = New MyCommandItemCollection
        ReturnCommandItemCollection.Count = 1
        ReDim ReturnCommandItemCollection.Item(0)
        ReturnCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        ReturnCommandItemCollection.IsEndOfBranch = True 'This is anend of branch.
        ReturnCommandItemCollection.CurrentlySelectedItemIndex = -1

        Dim Item As MyCommandItem
        Item = New MyCommandItem

        Item.Index = 0
        Item.DisplayName = "Setting"
        Item.InputControlType = InputControlTypeEnum.TextBox
        Item.IsRequired = True
        ' Of the one-item builders here, only this one sets ConcatenateTextValueToPrevText, so its
        ' value is treated as joining onto the text before it.
        Item.ConcatenateTextValueToPrevText = True
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = 4
        ReturnCommandItemCollection.Item(0) = Item
        Return ReturnCommandItemCollection
    End Function
End Module
