''' <summary>
''' Returns the same host-name and server pair as a two-slot collection, but at syntax positions 2
''' and 3, one earlier than the named lookup's 3 and 4; only the name is marked required.
''' </summary>
Module NSLookup_QuickLookUp
    Function InitializeNSLookupQuickLookUpData() As MyCommandItemCollection
        Dim ReturnCommandItemCollection As MyCommandItemCollection
        ReturnCommandItemCollection = New MyCommandItemCollection
        ReturnCommandItemCollection.Count = 2
        ' Count 2 and the upper bound 1 must change together if an item is added.
        ReDim ReturnCommandItemCollection.Item(1)
        ReturnCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        ReturnCommandItemCollection.IsEndOfBranch = True 'This is anend of branch.
        ReturnCommandItemCollection.CurrentlySelectedItemIndex = -1

        Dim Item As MyCommandItem
        Item = New MyCommandItem
        Item.Index = 0
        Item.DisplayName = "Host/Domain Name"
        Item.InputControlType = InputControlTypeEnum.TextBox
        Item.IsRequired = True
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = 2
        ReturnCommandItemCollection.Item(0) = Item

        ' A new object here keeps the stored slot 0 item from being overwritten.
        Item = New MyCommandItem
        Item.Index = 1
        Item.DisplayName = "Server"
        Item.InputControlType = InputControlTypeEnum.TextBox
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = 3
        ReturnCommandItemCollection.Item(1) = Item

        Return ReturnCommandItemCollection
    End Function
End Module
