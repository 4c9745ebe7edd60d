''' <summary>
''' Builds the item collection for a delete command that removes an excluded port range. The items
''' are, in order: a required protocol that takes text or a TCP/UDP choice, required start port and
''' number of ports, a two-option store combo and a help item. There is no interface item. Items are
''' appended with ReDim Preserve, each tagged with its array slot as Index and a SyntaxPosition
''' counted up from FIRST_ROW. Count is set from the last slot.
''' </summary>
Module Netsh_Interface_IP_Delete_ExcludedPortRange
    '=================================================================================================================================================================================================

    Function InitializeNetshInterfaceIPDeleteExcludedPortRangeData() As MyCommandItemCollection    'v1.9
        InitializeNetshInterfaceIPDeleteExcludedPortRangeData.ExtractDataOfSelectedItemOnly = False
        InitializeNetshInterfaceIPDeleteExcludedPortRangeData.IsEndOfBranch = True
        InitializeNetshInterfaceIPDeleteExcludedPortRangeData.CurrentlySelectedItemIndex = NOT_SPECIFIED

        Dim CommandItem As New MyCommandItem

        Dim ItemIndex As Integer = -1
        ' This counter starts at FIRST_ROW, not FIRST_ROW - 1 as in the sibling builders, and is
        ' raised before each item. So protocol lands on 7, start port on 8, number of ports on 9,
        ' store on 10 and help on 11.
        Dim ItemDisplayPosition As Integer = FIRST_ROW

        'netsh interface ip delete excludedportrange [protocol=] {tcp | udp} startport=<StartPort> numberofports=<NumberOfPorts> [[store=] {active | persistent}]

        CommandItem = InitializeMyCommandItem()
        ItemIndex += 1 : ItemDisplayPosition += 1 : CommandItem.Index = ItemIndex : CommandItem.DisplayName = "protocol"
        CommandItem.Switch = "protocol=" : CommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox : CommandItem.IsRequired = True : CommandItem.AutoQuote = True
        ' The protocol list is not ReDimmed here. Its two entries go through SetComboBoxData, with
        ' slots from IncrementComboIndex(False, False) after the reset, unlike the direct Item
        ' writes used for the store list.
        IncrementComboIndex(INITIALIZE_COMBO_INDEX)
        SetComboBoxData(CommandItem.ComboBoxItems, "TCP", "tcp", IncrementComboIndex(False, False))
        SetComboBoxData(CommandItem.ComboBoxItems, "UDP", "udp", IncrementComboIndex(False, False))
        ' ForceTextValueColorToSwitchColor is set only on the protocol item in this builder.
        CommandItem.ForceTextValueColorToSwitchColor = True : CommandItem.ConcatenateTextValueToPrevText = True
        CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : CommandItem.SyntaxPosition = ItemDisplayPosition
        ReDim Preserve InitializeNetshInterfaceIPDeleteExcludedPortRangeData.Item(ItemIndex)
        InitializeNetshInterfaceIPDeleteExcludedPortRangeData.Item(ItemIndex) = CommandItem

        CommandItem = InitializeMyCommandItem()
        ItemIndex += 1 : ItemDisplayPosition += 1
        CommandItem.DisplayName = "start port" : CommandItem.Switch = "startport=" : CommandItem.Index = ItemIndex
        ' Start port and number of ports are plain required text boxes with AutoQuote; nothing in
        ' this function checks that their text is numeric.
        CommandItem.InputControlType = InputControlTypeEnum.TextBox : CommandItem.IsRequired = True
        CommandItem.ConcatenateTextValueToPrevText = True : CommandItem.AutoQuote = True
        CommandItem.SyntaxPosition = ItemDisplayPosition : CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ReDim Preserve InitializeNetshInterfaceIPDeleteExcludedPortRangeData.Item(ItemIndex)
        InitializeNetshInterfaceIPDeleteExcludedPortRangeData.Item(ItemIndex) = CommandItem

        CommandItem = InitializeMyCommandItem()
        ItemIndex += 1 : ItemDisplayPosition += 1
        CommandItem.DisplayName = "number of ports" : CommandItem.Switch = "numberofports=" : CommandItem.Index = ItemIndex
        CommandItem.InputControlType = InputControlTypeEnum.TextBox : CommandItem.IsRequired = True
        CommandItem.ConcatenateTextValueToPrevText = True : CommandItem.AutoQuote = True
        CommandItem.SyntaxPosition = ItemDisplayPosition : CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ReDim Preserve InitializeNetshInterfaceIPDeleteExcludedPortRangeData.Item(ItemIndex)
        InitializeNetshInterfaceIPDeleteExcludedPortRangeData.Item(ItemIndex) = CommandItem

        CommandItem = InitializeMyCommandItem()
        ItemIndex += 1 : ItemDisplayPosition += 1
        CommandItem.Index = ItemIndex : CommandItem.DisplayName = "Store" : CommandItem.Switch = "store=" : CommandItem.InputControlType = InputControlTypeEnum.ComboBox
        ' Two slots hold the store choices, filled by direct Item writes after a fresh
        ' IncrementComboIndex reset.
        ReDim CommandItem.ComboBoxItems.Item(1) : CommandItem.ComboBoxItems.Count = 2
        IncrementComboIndex(INITIALIZE_COMBO_INDEX)
        CommandItem.ComboBoxItems.Item(IncrementComboIndex()).DisplayName = "Active" : CommandItem.ComboBoxItems.Item(IncrementComboIndex()).Switch = "active"
        CommandItem.ComboBoxItems.Item(IncrementComboIndex()).DisplayName = "Persistent (Default)" : CommandItem.ComboBoxItems.Item(IncrementComboIndex()).Switch = "persistent"
        CommandItem.ConcatenateTextValueToPrevText = True : CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : CommandItem.SyntaxPosition = ItemDisplayPosition
        ReDim Preserve InitializeNetshInterfaceIPDeleteExcludedPortRangeData.Item(ItemIndex)
        InitializeNetshInterfaceIPDeleteExcludedPortRangeData.Item(ItemIndex) = CommandItem

        '-----------------------------------------------------------------
        Dim Help_ As New MyCommandItem 'help
        With Help_
            ' Built with New, not InitializeMyCommandItem; this command uses the "/?" help switch.
            ItemIndex += 1 : ItemDisplayPosition += 1 : .Index = ItemIndex : .DisplayName = "Help"
            .Switch = HELP_SWITCH_1
            .ExecuteOnDBLClick = True : .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = ItemDisplayPosition
        End With
        ReDim Preserve InitializeNetshInterfaceIPDeleteExcludedPortRangeData.Item(ItemIndex)
        InitializeNetshInterfaceIPDeleteExcludedPortRangeData.Item(ItemIndex) = Help_

        ' There are five slots, 0 to 4, so Count is 5.
        InitializeNetshInterfaceIPDeleteExcludedPortRangeData.Count = ItemIndex + 1
    End Function
    '=================================================================================================================================================================================================
End Module
