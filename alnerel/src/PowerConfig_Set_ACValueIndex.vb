''' <summary>
''' Builds the argument list used by both the AC and the DC value-index entries of the set command.
''' It holds a scheme GUID item from the shared initializer, followed by three required text boxes
''' for the subgroup GUID, the setting GUID and the setting index. Each item takes the next
''' SyntaxPosition, 3 to 6, and the next array slot via ReDim Preserve, so the order of the blocks
''' is the order of the arguments. The collection sets IsEndOfBranch True and leaves the selection
''' at -1. Count is written once, at the end.
''' </summary>
Module PowerConfig_Set_ACValueIndex

    Public Function InitializePowerConfigSetACValueIndexData() As MyCommandItemCollection
        ' Create an instance of the MyCommandItemCollection object
        Dim myCommandItemCollectionItem As MyCommandItemCollection
        ' Create an array of intiailized MyCommandItem objects
        myCommandItemCollectionItem.ExtractDataOfSelectedItemOnly = False
        myCommandItemCollectionItem.IsEndOfBranch = True
        myCommandItemCollectionItem.CurrentlySelectedItemIndex = -1
        Dim myCommandItemItem As MyCommandItem
        Dim intMainItemIndex As Integer = -1
        ' Incremented before each item, so the four items land at positions 3, 4, 5 and 6.
        Dim intMainItemSyntaxPosition As Integer = 2
        ' create contents for selected object current item, in the order of appearance.
        ' Description Exclusive group2
        intMainItemIndex += 1
        intMainItemSyntaxPosition += 1
        ReDim Preserve myCommandItemCollectionItem.Item(intMainItemIndex)
        ' Only Index, DisplayName and SyntaxPosition are overridden. Other fields, such as
        ' IsRequired, keep what the shared initializer gives, unlike the query list, which forces
        ' IsRequired to False.
        myCommandItemCollectionItem.Item(intMainItemIndex) = _PowerConfig_GUID_Shared_Switch.InitializePowerConfigGUIDSharedSwitchData()
        myCommandItemCollectionItem.Item(intMainItemIndex).Index = intMainItemIndex
        myCommandItemCollectionItem.Item(intMainItemIndex).DisplayName = "Scheme GUID"
        myCommandItemCollectionItem.Item(intMainItemIndex).SyntaxPosition = intMainItemSyntaxPosition

        ' Each block starts from InitializeMyCommandItem's result rather than from the previous
        ' item's fields, so nothing set for Scheme GUID leaks into this item.
        myCommandItemItem = InitializeMyCommandItem()
        intMainItemIndex += 1
        intMainItemSyntaxPosition += 1
        With myCommandItemItem
            .Index = intMainItemIndex
            .DisplayName = "Subgroup GUID"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .IsRequired = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = intMainItemSyntaxPosition
            ' Complete .Item() with those variables here.
            ReDim Preserve myCommandItemCollectionItem.Item(intMainItemIndex)
            myCommandItemCollectionItem.Item(intMainItemIndex) = myCommandItemItem
        End With

        ' The same reset applies here; omit it and Subgroup GUID's values would be the starting
        ' point for this item.
        myCommandItemItem = InitializeMyCommandItem()
        intMainItemIndex += 1
        intMainItemSyntaxPosition += 1
        With myCommandItemItem
            .Index = intMainItemIndex
            .DisplayName = "Setting GUID"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .IsRequired = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = intMainItemSyntaxPosition
            ' Complete .Item() with those variables here.
            ReDim Preserve myCommandItemCollectionItem.Item(intMainItemIndex)
            myCommandItemCollectionItem.Item(intMainItemIndex) = myCommandItemItem
        End With

        myCommandItemItem = InitializeMyCommandItem()
        intMainItemIndex += 1
        intMainItemSyntaxPosition += 1
        With myCommandItemItem
            .Index = intMainItemIndex
            ' Setting Index is a TextBox like the two GUIDs, so its value is free text with no
            ' range check in this list.
            .DisplayName = "Setting Index"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .IsRequired = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = intMainItemSyntaxPosition
            ' Complete .Item() with those variables here.
            ReDim Preserve myCommandItemCollectionItem.Item(intMainItemIndex)
            myCommandItemCollectionItem.Item(intMainItemIndex) = myCommandItemItem
        End With

        ' After four items the index is 3, so Count is 4.
        myCommandItemCollectionItem.Count = intMainItemIndex + 1 ' set # of myCommandItems
        ' return myCommandItemCollection to calling function
        Return myCommandItemCollectionItem
    End Function
End Module
