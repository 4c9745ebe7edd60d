''' <summary>
''' Returns a one-item collection holding a text box for a user name, with a user browse dialog
''' attached; Count and the array are sized to one slot before the item is filled.
''' </summary>
Module NSLookup_Finger
    Function InitializeNSLookupFingerData() As MyCommandItemCollection
        Dim ReturnCommandItemCollection As MyCommandItemCollection
        ReturnCommandItemCollection = New MyCommandItemCollection
        ' Count must match the array length set by the ReDim below, which takes an upper bound, so
        ' Count 1 pairs with Item(0).
        ReturnCommandItemCollection.Count = 1
        ReDim ReturnCommandItemCollection.Item(0)
        ReturnCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        ReturnCommandItemCollection.IsEndOfBranch = True 'This is anend of branch.
        ReturnCommandItemCollection.CurrentlySelectedItemIndex = -1

        Dim Item As MyCommandItem
        Item = New MyCommandItem

        Item.Index = 0
        Item.DisplayName = "User"
        Item.BrowseDialogType = BrowseDialogTypeStruct.Users
        Item.InputControlType = InputControlTypeEnum.TextBox
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = 3
        ReturnCommandItemCollection.Item(0) = Item
        Return ReturnCommandItemCollection
    End Function
End Module
