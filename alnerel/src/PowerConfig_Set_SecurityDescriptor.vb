''' <summary>
''' Builds the argument list for the set-security-descriptor entry: a GUID item from the shared
''' initializer, a required Action combo box and a required SDDL text box. The first two repeat the
''' get-security-descriptor list, including the ExclusiveList and DependencyPolicies strings that
''' cross-reference them. This list then adds the SDDL item after them. Items are appended in syntax
''' order at positions 3, 4 and 5 with ReDim Preserve, and Count is set from the last index.
''' </summary>
Module PowerConfig_Set_SecurityDescriptor

    Public Function InitializePowerConfigSetSecurityDescriptorData() As MyCommandItemCollection
        ' Create an instance of the MyCommandItemCollection object
        Dim myCommandItemCollectionItem As MyCommandItemCollection
        ' Create an array of intiailized MyCommandItem objects
        myCommandItemCollectionItem.ExtractDataOfSelectedItemOnly = False
        myCommandItemCollectionItem.IsEndOfBranch = True
        myCommandItemCollectionItem.CurrentlySelectedItemIndex = -1
        Dim myCommandItemItem As MyCommandItem
        Dim intMainItemIndex As Integer = -1
        ' Starts one below the first argument slot, so the three items get positions 3, 4 and 5.
        Dim intMainItemSyntaxPosition As Integer = 2
        ' create contents for selected object current item, in the order of appearance.
        ' Description Exclusive group2
        intMainItemIndex += 1
        intMainItemSyntaxPosition += 1
        ReDim Preserve myCommandItemCollectionItem.Item(intMainItemIndex)
        ' Index and SyntaxPosition are overwritten after the assignment because the shared item
        ' cannot know its slot here. DisplayName keeps its shared value.
        myCommandItemCollectionItem.Item(intMainItemIndex) = _PowerConfig_GUID_Shared_Switch.InitializePowerConfigGUIDSharedSwitchData()
        ' Complete .item() with those variables here.
        myCommandItemCollectionItem.Item(intMainItemIndex).Index = intMainItemIndex
        myCommandItemCollectionItem.Item(intMainItemIndex).SyntaxPosition = intMainItemSyntaxPosition
        ' Names the Action item, and the Action item names this one back with -GUID-. Keep both
        ' strings in step if either name changes.
        myCommandItemCollectionItem.Item(intMainItemIndex).ExclusiveList = "-Action-"
        myCommandItemCollectionItem.Item(intMainItemIndex).DependencyPolicies = "Action^14~13"

        Dim myCommandItem_Action As MyCommandItem = InitializeMyCommandItem()
        intMainItemIndex += 1
        intMainItemSyntaxPosition += 1
        With myCommandItem_Action
            .Index = intMainItemIndex
            .DisplayName = "Action"
            ' Mirrors the GUID item's DependencyPolicies with the name swapped. The numeric parts
            ' match those in the get list.
            .DependencyPolicies = "GUID^14~13"
            .ExclusiveList = "-GUID-"
            .IsRequired = True
            .InputControlType = InputControlTypeEnum.ComboBox
            .ComboBoxItems.Count = 3
            ' An upper bound of 2 gives three slots, matching the Count of 3 above. A different
            ' bound would leave Count out of step with the array.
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

        ' The SDDL item goes last, after Action. It has no ExclusiveList or DependencyPolicies, so
        ' it is not part of the GUID/Action pair.
        Dim myCommandItem_Item1 As MyCommandItem = InitializeMyCommandItem()
        intMainItemIndex += 1
        intMainItemSyntaxPosition += 1
        With myCommandItem_Item1
            .Index = intMainItemIndex
            .DisplayName = "SDDL String"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .IsRequired = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Position 5 follows Action's 4. Because positions and array slots grow together,
            ' moving this block changes both.
            .SyntaxPosition = intMainItemSyntaxPosition
            ' Complete .Item() with those variables here.
            ReDim Preserve myCommandItemCollectionItem.Item(intMainItemIndex)
            myCommandItemCollectionItem.Item(intMainItemIndex) = myCommandItem_Item1
        End With

        ' Three items end at index 2, so Count is 3.
        myCommandItemCollectionItem.Count = intMainItemIndex + 1 ' set # of myCommandItems
        ' return myCommandItemCollection to calling function
        Return myCommandItemCollectionItem
    End Function
End Module
