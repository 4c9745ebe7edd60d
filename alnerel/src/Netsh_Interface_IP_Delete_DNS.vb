''' <summary>
''' Builds the item collection for a delete command that removes DNS entries. The items are, in
''' order: an interface item from the shared builder, a required address that takes text or the
''' single "all" choice, a validate combo and a help item. Items are appended with ReDim Preserve,
''' each given its array slot as Index and the next SyntaxPosition counted from FIRST_ROW. Count is
''' set from the last slot at the end.
''' </summary>
Module Netsh_Interface_IP_Delete_DNS
    '=================================================================================================================================================================================================

    Function InitializeNetshInterfaceIPDeleteDNSData() As MyCommandItemCollection    'v1.9
        InitializeNetshInterfaceIPDeleteDNSData.ExtractDataOfSelectedItemOnly = False
        InitializeNetshInterfaceIPDeleteDNSData.IsEndOfBranch = True
        InitializeNetshInterfaceIPDeleteDNSData.CurrentlySelectedItemIndex = NOT_SPECIFIED

        Dim CommandItem As New MyCommandItem

        ' Both counters start one below their first values, so the interface item gets Index 0 and
        ' position 6.
        Dim ItemIndex As Integer = -1
        Dim ItemDisplayPosition As Integer = FIRST_ROW - 1

        ItemIndex += 1 : ItemDisplayPosition += 1
        ReDim Preserve InitializeNetshInterfaceIPDeleteDNSData.Item(ItemIndex)
        ' Only the interface item's Index and position are overridden; its IsRequired and Switch
        ' stay as the shared builder sets them.
        InitializeNetshInterfaceIPDeleteDNSData.Item(ItemIndex) = InitializeNesthInterfaceNameSharedSwitchData()
        InitializeNetshInterfaceIPDeleteDNSData.Item(ItemIndex).Index = ItemIndex
        InitializeNetshInterfaceIPDeleteDNSData.Item(ItemIndex).SyntaxPosition = ItemDisplayPosition

        CommandItem = InitializeMyCommandItem()
        ItemIndex += 1 : ItemDisplayPosition += 1 : CommandItem.Index = ItemIndex : CommandItem.DisplayName = "IP Address" : CommandItem.Switch = "address="
        CommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' One combo slot (upper bound 0, Count 1) holds the "all" choice, written after
        ' IncrementComboIndex is reset.
        ReDim CommandItem.ComboBoxItems.Item(0) : CommandItem.ComboBoxItems.Count = 1
        IncrementComboIndex(INITIALIZE_COMBO_INDEX)
        CommandItem.ComboBoxItems.Item(IncrementComboIndex()).DisplayName = "Delete all configured IP addresses for DNS" : CommandItem.ComboBoxItems.Item(IncrementComboIndex()).Switch = "all"
        CommandItem.IsRequired = True
        CommandItem.ConcatenateTextValueToPrevText = True : CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : CommandItem.SyntaxPosition = ItemDisplayPosition
        ReDim Preserve InitializeNetshInterfaceIPDeleteDNSData.Item(ItemIndex)
        InitializeNetshInterfaceIPDeleteDNSData.Item(ItemIndex) = CommandItem

        CommandItem = InitializeMyCommandItem()
        ItemIndex += 1 : ItemDisplayPosition += 1 : CommandItem.Index = ItemIndex : CommandItem.DisplayName = "Validate"
        CommandItem.Switch = "validate=" : CommandItem.InputControlType = InputControlTypeEnum.ComboBox
        CommandItem.AutoQuote = True
        ' The validate choices come from yesNoCombO_ instead of a list built here, so this item
        ' needs no ReDim and no combo index reset.
        CommandItem.ComboBoxItems = yesNoCombO_
        CommandItem.ConcatenateTextValueToPrevText = True : CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : CommandItem.SyntaxPosition = ItemDisplayPosition
        ReDim Preserve InitializeNetshInterfaceIPDeleteDNSData.Item(ItemIndex)
        InitializeNetshInterfaceIPDeleteDNSData.Item(ItemIndex) = CommandItem

        '-----------------------------------------------------------------
        Dim Help_ As New MyCommandItem
        With Help_
            ItemIndex += 1 : ItemDisplayPosition += 1 : .Index = ItemIndex : .DisplayName = "Help" : .Switch = HELP_SWITCH_2
            ' The help item is built with New, not InitializeMyCommandItem, and uses the "?"
            ' switch.
            .ExecuteOnDBLClick = True : .PermanentBgColor = globalHelpItemBackgroundColoR_ : .IsHelpItem = True : .SyntaxPosition = ItemDisplayPosition
        End With
        ReDim Preserve InitializeNetshInterfaceIPDeleteDNSData.Item(ItemIndex)
        InitializeNetshInterfaceIPDeleteDNSData.Item(ItemIndex) = Help_

        ' There are four slots, 0 to 3, so Count is 4 and positions run 6 to 9.
        InitializeNetshInterfaceIPDeleteDNSData.Count = ItemIndex + 1
    End Function
    '=================================================================================================================================================================================================
End Module
