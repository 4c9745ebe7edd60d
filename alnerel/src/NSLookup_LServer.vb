''' <summary>
''' Returns a one-item collection for a required name typed into a text box, marked as an end of
''' branch with no item selected yet.
''' </summary>
Module NSLookup_LServer
    Function InitializeNSLookupLServerData() As MyCommandItemCollection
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
        Item.DisplayName = "Name"
        Item.InputControlType = InputControlTypeEnum.TextBox
        Item.IsRequired = True
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' The fixed position 3 is set directly, since this builder does not draw on the shared
        ' syntax position counter.
        Item.SyntaxPosition = 3
        ReturnCommandItemCollection.Item(0) = Item
        Return ReturnCommandItemCollection
    End Function
End Module
