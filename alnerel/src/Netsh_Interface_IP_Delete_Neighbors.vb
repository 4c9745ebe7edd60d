''' <summary>
''' Builds the item collection for a delete command on the neighbor cache. The items are, in order:
''' an optional interface item from the shared builder, free-text address and sub-interface items, a
''' two-option store combo and a help item, the same list as the ARP cache builder. Items are
''' appended with ReDim Preserve, which keeps earlier slots while adding one. Each gets its slot as
''' Index and a SyntaxPosition one above the previous, starting at FIRST_ROW.
''' </summary>
Module Netsh_Interface_IP_Delete_Neighbors
    '=================================================================================================================================================================================================

    Function InitializeNetshInterfaceIPDeleteNeighborsData() As MyCommandItemCollection    'v1.9
        ' Filled as the function's own return variable. The end-of-branch flag is set, and
        ' CurrentlySelectedItemIndex starts at NOT_SPECIFIED (-1), outside the 0-based slots.
        InitializeNetshInterfaceIPDeleteNeighborsData.ExtractDataOfSelectedItemOnly = False
        InitializeNetshInterfaceIPDeleteNeighborsData.IsEndOfBranch = True
        InitializeNetshInterfaceIPDeleteNeighborsData.CurrentlySelectedItemIndex = NOT_SPECIFIED

        Dim CommandItem As New MyCommandItem

        ' Both counters sit one below their first values and are raised before each item, so the
        ' interface item gets Index 0 and position 6.
        Dim ItemIndex As Integer = -1
        Dim ItemDisplayPosition As Integer = FIRST_ROW - 1

        ItemIndex += 1 : ItemDisplayPosition += 1
        ReDim Preserve InitializeNetshInterfaceIPDeleteNeighborsData.Item(ItemIndex)
        ' Only Index, position and IsRequired (forced off) change on the shared interface item;
        ' its switch and other fields follow InitializeNesthInterfaceNameSharedSwitchData.
        InitializeNetshInterfaceIPDeleteNeighborsData.Item(ItemIndex) = InitializeNesthInterfaceNameSharedSwitchData()
        InitializeNetshInterfaceIPDeleteNeighborsData.Item(ItemIndex).Index = ItemIndex : InitializeNetshInterfaceIPDeleteNeighborsData.Item(ItemIndex).SyntaxPosition = ItemDisplayPosition
        InitializeNetshInterfaceIPDeleteNeighborsData.Item(ItemIndex).IsRequired = False

        ' InitializeMyCommandItem supplies the defaults for every field not set below.
        CommandItem = InitializeMyCommandItem()
        ItemIndex += 1 : ItemDisplayPosition += 1 : CommandItem.Index = ItemIndex : CommandItem.DisplayName = "IP Address"
        CommandItem.Switch = "address=" : CommandItem.InputControlType = InputControlTypeEnum.TextBox
        CommandItem.ConcatenateTextValueToPrevText = True : CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        CommandItem.SyntaxPosition = ItemDisplayPosition

        ' The array must grow to ItemIndex + 1 slots before the new slot is written, or the
        ' assignment would go past the upper bound.
        ReDim Preserve InitializeNetshInterfaceIPDeleteNeighborsData.Item(ItemIndex)
        InitializeNetshInterfaceIPDeleteNeighborsData.Item(ItemIndex) = CommandItem

        CommandItem = InitializeMyCommandItem()
        ItemIndex += 1 : ItemDisplayPosition += 1 : CommandItem.Index = ItemIndex : CommandItem.DisplayName = "LUID of Sub-Interface"
        CommandItem.Switch = "subinterface=" : CommandItem.InputControlType = InputControlTypeEnum.TextBox
        CommandItem.ConcatenateTextValueToPrevText = True : CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        CommandItem.SyntaxPosition = ItemDisplayPosition

        ReDim Preserve InitializeNetshInterfaceIPDeleteNeighborsData.Item(ItemIndex)
        InitializeNetshInterfaceIPDeleteNeighborsData.Item(ItemIndex) = CommandItem

        CommandItem = InitializeMyCommandItem()
        ItemIndex += 1 : ItemDisplayPosition += 1 : CommandItem.Index = ItemIndex : CommandItem.DisplayName = "Store"
        CommandItem.Switch = "store=" : CommandItem.InputControlType = InputControlTypeEnum.ComboBox
        ' The list is sized to two slots (upper bound 1) with Count 2 for the two store choices.
        ' IncrementComboIndex is reset just before so the slot numbering starts over for this
        ' list.
        ReDim CommandItem.ComboBoxItems.Item(1) : CommandItem.ComboBoxItems.Count = 2
        IncrementComboIndex(INITIALIZE_COMBO_INDEX)
        CommandItem.ComboBoxItems.Item(IncrementComboIndex()).DisplayName = "Active" : CommandItem.ComboBoxItems.Item(IncrementComboIndex()).Switch = "active"
        CommandItem.ComboBoxItems.Item(IncrementComboIndex()).DisplayName = "Persistent (Default)" : CommandItem.ComboBoxItems.Item(IncrementComboIndex()).Switch = "persistent"
        CommandItem.ConcatenateTextValueToPrevText = True : CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : CommandItem.SyntaxPosition = ItemDisplayPosition
        ReDim Preserve InitializeNetshInterfaceIPDeleteNeighborsData.Item(ItemIndex)
        InitializeNetshInterfaceIPDeleteNeighborsData.Item(ItemIndex) = CommandItem

        '-----------------------------------------------------------------
        Dim Help_ As New MyCommandItem 'help
        ' Made with New rather than InitializeMyCommandItem; it uses the "?" switch and runs on
        ' double-click.
        With Help_
            ItemIndex += 1 : ItemDisplayPosition += 1 : .Index = ItemIndex : .DisplayName = "Help" : .Switch = HELP_SWITCH_2
            .ExecuteOnDBLClick = True : .PermanentBgColor = globalHelpItemBackgroundColoR_ : .IsHelpItem = True : .SyntaxPosition = ItemDisplayPosition
        End With
        ReDim Preserve InitializeNetshInterfaceIPDeleteNeighborsData.Item(ItemIndex)
        InitializeNetshInterfaceIPDeleteNeighborsData.Item(ItemIndex) = Help_

        ' There are five slots, 0 to 4, so Count is 5 and positions run 6 to 10.
        InitializeNetshInterfaceIPDeleteNeighborsData.Count = ItemIndex + 1
    End Function
    '=================================================================================================================================================================================================
End Module
