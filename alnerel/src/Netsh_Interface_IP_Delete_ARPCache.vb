''' <summary>
''' Builds the item collection for a command screen that composes a delete command with interface,
''' address, subinterface and store switches. The items are, in order: an interface item from the
''' shared builder, free-text address and sub-interface items, a two-option store combo and a help
''' item. Items are appended one at a time with ReDim Preserve. Each gets its array slot as Index
''' and a SyntaxPosition one above the previous, starting at FIRST_ROW. Count is set from the last
''' slot once all items are in place.
''' </summary>
Module Netsh_Interface_IP_Delete_ARPCache
    '=================================================================================================================================================================================================

    Function InitializeNetshInterfaceIPDeleteARPCacheData() As MyCommandItemCollection    'v1.9
        ' The collection is the function's own return variable, filled field by field and handed
        ' back at End Function. IsEndOfBranch is set, and CurrentlySelectedItemIndex starts at
        ' NOT_SPECIFIED (-1), which lies outside the 0-based item slots.
        InitializeNetshInterfaceIPDeleteARPCacheData.ExtractDataOfSelectedItemOnly = False
        InitializeNetshInterfaceIPDeleteARPCacheData.IsEndOfBranch = True
        InitializeNetshInterfaceIPDeleteARPCacheData.CurrentlySelectedItemIndex = NOT_SPECIFIED

        Dim CommandItem As New MyCommandItem

        ' Both counters start one below their first values and are raised before each item, so the
        ' interface item gets Index 0 and SyntaxPosition 6.
        Dim ItemIndex As Integer = -1
        Dim ItemDisplayPosition As Integer = FIRST_ROW - 1

        ItemIndex += 1 : ItemDisplayPosition += 1
        ReDim Preserve InitializeNetshInterfaceIPDeleteARPCacheData.Item(ItemIndex)
        ' The interface item comes from InitializeNesthInterfaceNameSharedSwitchData. Only its
        ' Index, position and IsRequired are changed here, so its switch and other fields follow
        ' that shared builder.
        InitializeNetshInterfaceIPDeleteARPCacheData.Item(ItemIndex) = InitializeNesthInterfaceNameSharedSwitchData()
        InitializeNetshInterfaceIPDeleteARPCacheData.Item(ItemIndex).Index = ItemIndex
        InitializeNetshInterfaceIPDeleteARPCacheData.Item(ItemIndex).SyntaxPosition = ItemDisplayPosition
        InitializeNetshInterfaceIPDeleteARPCacheData.Item(ItemIndex).IsRequired = False

        ' Each option starts from InitializeMyCommandItem, so fields not set below keep that
        ' function's defaults.
        CommandItem = InitializeMyCommandItem()
        ItemIndex += 1 : ItemDisplayPosition += 1 : CommandItem.Index = ItemIndex : CommandItem.DisplayName = "IP Address"
        CommandItem.Switch = "address=" : CommandItem.InputControlType = InputControlTypeEnum.TextBox
        CommandItem.ConcatenateTextValueToPrevText = True : CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        CommandItem.SyntaxPosition = ItemDisplayPosition

        ' ReDim Preserve grows the array to ItemIndex + 1 slots and keeps the earlier items, so it
        ' must run before the new slot is written.
        ReDim Preserve InitializeNetshInterfaceIPDeleteARPCacheData.Item(ItemIndex)
        InitializeNetshInterfaceIPDeleteARPCacheData.Item(ItemIndex) = CommandItem

        CommandItem = InitializeMyCommandItem()
        ItemIndex += 1 : ItemDisplayPosition += 1 : CommandItem.Index = ItemIndex : CommandItem.DisplayName = "LUID of Sub-Interface"
        CommandItem.Switch = "subinterface=" : CommandItem.InputControlType = InputControlTypeEnum.TextBox
        CommandItem.ConcatenateTextValueToPrevText = True : CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        CommandItem.SyntaxPosition = ItemDisplayPosition

        ReDim Preserve InitializeNetshInterfaceIPDeleteARPCacheData.Item(ItemIndex)
        InitializeNetshInterfaceIPDeleteARPCacheData.Item(ItemIndex) = CommandItem

        CommandItem = InitializeMyCommandItem()
        ItemIndex += 1 : ItemDisplayPosition += 1 : CommandItem.Index = ItemIndex : CommandItem.DisplayName = "Store"
        CommandItem.Switch = "store=" : CommandItem.InputControlType = InputControlTypeEnum.ComboBox
        ' The combo list is sized to two slots (upper bound 1) with Count 2 to hold the two store
        ' choices. The slot numbers come from IncrementComboIndex, which is reset by the call just
        ' before.
        ReDim CommandItem.ComboBoxItems.Item(1) : CommandItem.ComboBoxItems.Count = 2
        IncrementComboIndex(INITIALIZE_COMBO_INDEX)
        CommandItem.ComboBoxItems.Item(IncrementComboIndex()).DisplayName = "Active" : CommandItem.ComboBoxItems.Item(IncrementComboIndex()).Switch = "active"
        CommandItem.ComboBoxItems.Item(IncrementComboIndex()).DisplayName = "Persistent (Default)" : CommandItem.ComboBoxItems.Item(IncrementComboIndex()).Switch = "persistent"
        CommandItem.ConcatenateTextValueToPrevText = True : CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : CommandItem.SyntaxPosition = ItemDisplayPosition
        ReDim Preserve InitializeNetshInterfaceIPDeleteARPCacheData.Item(ItemIndex)
        InitializeNetshInterfaceIPDeleteARPCacheData.Item(ItemIndex) = CommandItem

        '-----------------------------------------------------------------
        Dim Help_ As New MyCommandItem 'help
        ' The help item is made with New rather than InitializeMyCommandItem, so only the fields
        ' set here differ from a fresh instance. It uses the "?" switch and runs on double-click.
        With Help_
            ItemIndex += 1 : ItemDisplayPosition += 1 : .Index = ItemIndex : .DisplayName = "Help" : .Switch = HELP_SWITCH_2
            .ExecuteOnDBLClick = True : .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = ItemDisplayPosition
        End With
        ReDim Preserve InitializeNetshInterfaceIPDeleteARPCacheData.Item(ItemIndex)
        InitializeNetshInterfaceIPDeleteARPCacheData.Item(ItemIndex) = Help_

        ' Slots run from 0 to ItemIndex, so Count is ItemIndex + 1: here indexes 0 to 4 give Count
        ' 5, with positions 6 to 10.
        InitializeNetshInterfaceIPDeleteARPCacheData.Count = ItemIndex + 1
    End Function
    '=================================================================================================================================================================================================
End Module
