''' <summary>
''' Builds the key lifetime leaf list: a required minutes text box, a read-only, pre-checked box
''' whose switch is a comma, and a required sessions text box, at SyntaxPositions 7, 8 and 9. Each
''' item starts from Functions.InitializeMyCommandItem and is stored in the next array slot. The
''' collection is marked as the end of a branch and does not restrict extraction to the selected
''' item.
''' </summary>
Module Advfirewall_Set_GlobalProperties_MainMode_MMKeyLifeTime
    Public Function InitializeAdvfirewallSetGlobalPropertiesMainModeMMKeyLifeTimeData() As MyCommandItemCollection
        Dim ParentList As New MyCommandItemCollection
        ParentList.ExtractDataOfSelectedItemOnly = False
        ParentList.IsEndOfBranch = True
        ParentList.CurrentlySelectedItemIndex = -1
        Dim NewCmd As New MyCommandItem
        Dim ItemIndex As Int32 = -1
        Dim Position As Int32 = 6

        NewCmd = Functions.InitializeMyCommandItem()
        ItemIndex += 1
        Position += 1
        NewCmd.Index = ItemIndex
        NewCmd.DisplayName = "Minutes"
        NewCmd.TextValueAppendage = "min"
        ' This policy string spells out the Sessions entry's DisplayName, and the strings below
        ' spell out Minutes and Sessions. Renaming any of these entries means checking these
        ' strings too.
        NewCmd.DependencyPolicies = "Sessions^14~0"
        NewCmd.InputControlType = InputControlTypeEnum.TextBox
        NewCmd.IsRequired = True
        NewCmd.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        NewCmd.SyntaxPosition = Position
        ReDim Preserve ParentList.Item(ItemIndex)
        ParentList.Item(ItemIndex) = NewCmd

            NewCmd = Functions.InitializeMyCommandItem()
            ItemIndex += 1
            Position += 1
            NewCmd.Index = ItemIndex
            NewCmd.DisplayName = "Both"
            ' The comma switch is concatenated to the preceding text. Its position 8 places it
            ' between Minutes at 7 and Sessions at 9, so moving this item changes where the comma
            ' falls.
            NewCmd.Switch = ","
            NewCmd.IsReadOnly = True
            NewCmd.DependencyPolicies = "Sessions+Minutes^14~24"
            NewCmd.InputControlType = InputControlTypeEnum.CheckBox
            NewCmd.IsCheckedInListview = True
            ' Set both in the list view flag and as checked, and the item is read-only, so the box
            ' starts checked.
            NewCmd.IsChecked = True
            NewCmd.ConcatenateSwitchToPrevText = True
            NewCmd.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            NewCmd.SyntaxPosition = Position
            ReDim Preserve ParentList.Item(ItemIndex)
            ParentList.Item(ItemIndex) = NewCmd

            NewCmd = Functions.InitializeMyCommandItem()
            ItemIndex += 1
            Position += 1
            NewCmd.Index = ItemIndex
            NewCmd.DisplayName = "Sessions"
            NewCmd.TextValueAppendage = "sess"
            NewCmd.DependencyPolicies = "Minutes^14~0"
            NewCmd.InputControlType = InputControlTypeEnum.TextBox
            NewCmd.IsRequired = True
            NewCmd.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            NewCmd.SyntaxPosition = Position
            ReDim Preserve ParentList.Item(ItemIndex)
            ParentList.Item(ItemIndex) = NewCmd

            ' Three items end at index 2, which gives Count 3.
            ParentList.Count = ItemIndex + 1
            Return ParentList
    End Function
End Module
