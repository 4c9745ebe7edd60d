''' <summary>
''' Builds the argument list for the get-security-descriptor command. It holds a GUID item taken
''' from the shared GUID switch initializer and a required Action combo box offering three action
''' switches. The two items refer to each other by name in their ExclusiveList and
''' DependencyPolicies strings. Both are appended with ReDim Preserve in syntax order, at positions
''' 3 and 4, and Count is set last to match the array length. InitializePowerConfigGetData attaches
''' the result as the SubCommandsCollection of its "Sec descriptor" entry.
''' </summary>
Module PowerConfig_Get_SecurityDescriptor

    Public Function InitializePowerConfigGetSecurityDescriptorData() As MyCommandItemCollection
        ' Create an instance of the MyCommandItemCollection object
        Dim myCommandItemCollectionItem As MyCommandItemCollection
        ' Create an array of intiailized MyCommandItem objects
        myCommandItemCollectionItem.ExtractDataOfSelectedItemOnly = False
        myCommandItemCollectionItem.IsEndOfBranch = True
        ' -1 lies outside the item range 0 to Count - 1, so no item matches at the start.
        myCommandItemCollectionItem.CurrentlySelectedItemIndex = -1
        Dim myCommandItemItem As New MyCommandItem
        Dim intMainItemIndex As Integer = -1
        ' Starts one below the first argument slot; each item increments it before use, giving
        ' GUID 3 and Action 4.
        Dim intMainItemSyntaxPosition As Integer = 2
        ' create contents for selected object current item, in the order of appearance.
        intMainItemIndex += 1
        intMainItemSyntaxPosition += 1
        ReDim Preserve myCommandItemCollectionItem.Item(intMainItemIndex)
        ' The shared initializer supplies the base GUID item. Index and SyntaxPosition are
        ' overwritten afterwards because they depend on where the item sits in this collection.
        ' DisplayName is not overridden, so it keeps the shared value.
        myCommandItemCollectionItem.Item(intMainItemIndex) = _PowerConfig_GUID_Shared_Switch.InitializePowerConfigGUIDSharedSwitchData()
        ' Complete .item() with those variables here.
        myCommandItemCollectionItem.Item(intMainItemIndex).Index = intMainItemIndex
        myCommandItemCollectionItem.Item(intMainItemIndex).SyntaxPosition = intMainItemSyntaxPosition
        ' Each of the pair names the other: this item lists Action, and the Action item lists
        ' GUID. Keep the two strings in step if either name changes.
        myCommandItemCollectionItem.Item(intMainItemIndex).ExclusiveList = "-Action-"
        myCommandItemCollectionItem.Item(intMainItemIndex).DependencyPolicies = "Action^14~13"

        Dim myCommandItem_Action As MyCommandItem = InitializeMyCommandItem()
        intMainItemIndex += 1
        intMainItemSyntaxPosition += 1
        With myCommandItem_Action
            .Index = intMainItemIndex
            .DisplayName = "Action"
            .DependencyPolicies = "GUID^14~13"
            .ExclusiveList = "-GUID-"
            .IsRequired = True
            .InputControlType = InputControlTypeEnum.ComboBox
            .ComboBoxItems.Count = 3
            ' An upper bound of 2 gives three slots, 0 to 2, matching the Count of 3 set on the
            ' line above.
            ReDim .ComboBoxItems.Item(2)
            .ComboBoxItems.Item(0).DisplayName = "ActionCreate"
            .ComboBoxItems.Item(0).Switch = "actioncreate"
            .ComboBoxItems.Item(1).DisplayName = "ActionDefault"
            .ComboBoxItems.Item(1).Switch = "actiondefault"
            .ComboBoxItems.Item(2).DisplayName = "ActionSetActive"
            .ComboBoxItems.Item(2).Switch = "actionsetactive"
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = intMainItemSyntaxPosition
            ' Complete .Item() with those variables here.
            ReDim Preserve myCommandItemCollectionItem.Item(intMainItemIndex)
            myCommandItemCollectionItem.Item(intMainItemIndex) = myCommandItem_Action
        End With
        ' Two items leave the index at 1, so Count becomes 2, the array's length.
        myCommandItemCollectionItem.Count = intMainItemIndex + 1 ' set # of myCommandItems
        ' return myCommandItemCollection to calling function
        Return myCommandItemCollectionItem
    End Function

End Module
