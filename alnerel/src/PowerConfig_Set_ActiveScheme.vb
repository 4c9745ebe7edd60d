Module PowerConfig_Set_ActiveScheme

    ''' <summary>
    ''' Arguments for the set active command: only the scheme GUID, taken from the shared GUID
    ''' switch data and placed at syntax position 3.
    ''' </summary>
    Public Function InitializePowerConfigSetActiveSchemeData() As MyCommandItemCollection
        ' Create an instance of the MyCommandItemCollection object
        Dim myCommandItemCollectionItem As MyCommandItemCollection
        ' Create an array of intiailized MyCommandItem objects
        myCommandItemCollectionItem.ExtractDataOfSelectedItemOnly = False
        myCommandItemCollectionItem.IsEndOfBranch = True
        myCommandItemCollectionItem.CurrentlySelectedItemIndex = -1
        Dim myCommandItemItem As MyCommandItem
        Dim intMainItemIndex As Integer = -1
        Dim intMainItemSyntaxPosition As Integer = 2
        ' create contents for selected object current item, in the order of appearance.
        ' Description Exclusive group2
        intMainItemIndex += 1
        intMainItemSyntaxPosition += 1
        ReDim Preserve myCommandItemCollectionItem.Item(intMainItemIndex)
        myCommandItemCollectionItem.Item(intMainItemIndex) = _PowerConfig_GUID_Shared_Switch.InitializePowerConfigGUIDSharedSwitchData()
        myCommandItemCollectionItem.Item(intMainItemIndex).Index = intMainItemIndex
        ' Same name the query command gives this item.
        myCommandItemCollectionItem.Item(intMainItemIndex).DisplayName = "Scheme GUID"
        myCommandItemCollectionItem.Item(intMainItemIndex).SyntaxPosition = intMainItemSyntaxPosition

        ' One item, last index 0, so Count is 1.
        myCommandItemCollectionItem.Count = intMainItemIndex + 1 ' set # of myCommandItems
        ' return myCommandItemCollection to calling function
        Return myCommandItemCollectionItem
    End Function
End Module
