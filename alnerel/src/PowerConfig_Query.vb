Module PowerConfig_Query

    ''' <summary>
    ''' Arguments for the query command: a scheme GUID at position 3, followed by a sub-group GUID
    ''' text at position 4.
    ''' </summary>
    Public Function InitializePowerConfigQueryData() As MyCommandItemCollection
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
        ' Starts from the shared GUID switch data, then overrides index, name, required flag and
        ' position for this command.
        myCommandItemCollectionItem.Item(intMainItemIndex) = _PowerConfig_GUID_Shared_Switch.InitializePowerConfigGUIDSharedSwitchData()
        myCommandItemCollectionItem.Item(intMainItemIndex).Index = intMainItemIndex
        ' Renames the shared GUID item; the sub-group item's DependencyPolicies refers to this
        ' exact name.
        myCommandItemCollectionItem.Item(intMainItemIndex).DisplayName = "Scheme GUID"
        myCommandItemCollectionItem.Item(intMainItemIndex).IsRequired = False ' this is an exclusive list. BuildSyntax() will verify
        myCommandItemCollectionItem.Item(intMainItemIndex).SyntaxPosition = intMainItemSyntaxPosition

        myCommandItemItem = InitializeMyCommandItem()
        intMainItemIndex += 1
        intMainItemSyntaxPosition += 1
        With myCommandItemItem
            .Index = intMainItemIndex
            .DisplayName = "Sub-group GUID"
            ' The name before ^ must match the DisplayName set on item 0 above.
            .DependencyPolicies = "Scheme GUID^14~24"
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = intMainItemSyntaxPosition
            ' Complete .Item() with those variables here.
            ReDim Preserve myCommandItemCollectionItem.Item(intMainItemIndex)
            myCommandItemCollectionItem.Item(intMainItemIndex) = myCommandItemItem
        End With

        ' Two items, last index 1, so Count is 2.
        myCommandItemCollectionItem.Count = intMainItemIndex + 1 ' set # of myCommandItems
        ' return myCommandItemCollection to calling function
        Return myCommandItemCollectionItem
    End Function

End Module
