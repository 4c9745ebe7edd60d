''' <summary>
''' Holds the constants the delete builders share, and builds the item collection for a delete
''' command that removes an address. The items are, in order: an interface item from the shared
''' builder, a required quoted address, a gateway that takes text or the single "all" choice, a
''' two-option store combo and a help item. Items are appended with ReDim Preserve, each tagged with
''' its array slot as Index and a SyntaxPosition counted up from FIRST_ROW. Count is set from the
''' last slot at the end.
''' </summary>
Module Netsh_Interface_IP_Delete_Address
    ' Shared by the Netsh_Interface_IP_Delete_* builders: the reset flag of IncrementComboIndex,
    ' no selected option yet, the syntax position of the first option, and the two help switches.
    Public Const INITIALIZE_COMBO_INDEX As Boolean = True
    ''' <summary>
    ''' Being -1, NOT_SPECIFIED cannot match any 0-based item slot.
    ''' </summary>
    Public Const NOT_SPECIFIED As Integer = -1
    ''' <summary>
    ''' Most builders start their position counter at FIRST_ROW - 1 and raise it before each item,
    ''' so their first item lands on 6. The excluded port range builder starts at FIRST_ROW itself,
    ''' so its first item lands on 7.
    ''' </summary>
    Public Const FIRST_ROW As Integer = 6
    ''' <summary>
    ''' HELP_SWITCH_1 is used by the address and excluded port range help items; HELP_SWITCH_2 is
    ''' used by the ARP cache, DNS, destination cache and neighbors ones.
    ''' </summary>
    Public Const HELP_SWITCH_1 As String = "/?"
    Public Const HELP_SWITCH_2 As String = "?"
    '=================================================================================================================================================================================================

    Function InitializeNetshInterfaceIPDeleteAddressData() As MyCommandItemCollection    'v1.9
        ' The function's return variable is filled in place: IsEndOfBranch is set and no option
        ' starts selected.
        InitializeNetshInterfaceIPDeleteAddressData.ExtractDataOfSelectedItemOnly = False
        InitializeNetshInterfaceIPDeleteAddressData.IsEndOfBranch = True
        InitializeNetshInterfaceIPDeleteAddressData.CurrentlySelectedItemIndex = NOT_SPECIFIED

        Dim CommandItem As New MyCommandItem

        Dim ItemIndex As Integer = -1
        Dim ItemDisplayPosition As Integer = FIRST_ROW - 1

        ItemIndex += 1 : ItemDisplayPosition += 1
        ReDim Preserve InitializeNetshInterfaceIPDeleteAddressData.Item(ItemIndex)
        ' Unlike the ARP cache, destination cache and neighbors builders, this one does not
        ' override the interface item's IsRequired, so it keeps whatever the shared builder set.
        InitializeNetshInterfaceIPDeleteAddressData.Item(ItemIndex) = InitializeNesthInterfaceNameSharedSwitchData()
        InitializeNetshInterfaceIPDeleteAddressData.Item(ItemIndex).Index = ItemIndex
        InitializeNetshInterfaceIPDeleteAddressData.Item(ItemIndex).SyntaxPosition = ItemDisplayPosition

        CommandItem = InitializeMyCommandItem()
        ItemIndex += 1 : ItemDisplayPosition += 1 : CommandItem.DisplayName = "IP Address" : CommandItem.Index = ItemIndex
        ' Among the items built in this function, only the address is marked required.
        CommandItem.InputControlType = InputControlTypeEnum.TextBox : CommandItem.IsRequired = True : CommandItem.ConcatenateTextValueToPrevText = True
        CommandItem.AutoQuote = True : CommandItem.Switch = "addr="
        CommandItem.SyntaxPosition = ItemDisplayPosition : CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ReDim Preserve InitializeNetshInterfaceIPDeleteAddressData.Item(ItemIndex)
        InitializeNetshInterfaceIPDeleteAddressData.Item(ItemIndex) = CommandItem

        CommandItem = InitializeMyCommandItem()
        ItemIndex += 1 : ItemDisplayPosition += 1 : CommandItem.DisplayName = "Default Gateway" : CommandItem.Switch = "gateway="
        ' TextAndComboBox lets the gateway take typed text or the one combo entry. The list is
        ' sized to a single slot (upper bound 0, Count 1) for that entry.
        CommandItem.Index = ItemIndex : CommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        ReDim CommandItem.ComboBoxItems.Item(0) : CommandItem.ComboBoxItems.Count = 1
        IncrementComboIndex(INITIALIZE_COMBO_INDEX)
        CommandItem.ComboBoxItems.Item(IncrementComboIndex()).DisplayName = "All" : CommandItem.ComboBoxItems.Item(IncrementComboIndex()).Switch = "all"
        CommandItem.ConcatenateTextValueToPrevText = True : CommandItem.AutoQuote = True : CommandItem.SyntaxPosition = ItemDisplayPosition
        CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ReDim Preserve InitializeNetshInterfaceIPDeleteAddressData.Item(ItemIndex)
        InitializeNetshInterfaceIPDeleteAddressData.Item(ItemIndex) = CommandItem

        CommandItem = InitializeMyCommandItem()
        ItemIndex += 1 : ItemDisplayPosition += 1 : CommandItem.Index = ItemIndex : CommandItem.DisplayName = "Store"
        CommandItem.Switch = "store=" : CommandItem.InputControlType = InputControlTypeEnum.ComboBox
        ' Two slots hold the two store choices. IncrementComboIndex is reset first so numbering
        ' starts over for this list instead of continuing from the gateway list.
        ReDim CommandItem.ComboBoxItems.Item(1) : CommandItem.ComboBoxItems.Count = 2
        IncrementComboIndex(INITIALIZE_COMBO_INDEX)
        CommandItem.ComboBoxItems.Item(IncrementComboIndex()).DisplayName = "Address will disappear on next boot" : CommandItem.ComboBoxItems.Item(IncrementComboIndex()).Switch = "active"
        CommandItem.ComboBoxItems.Item(IncrementComboIndex()).DisplayName = "Address will be persistent (Default)" : CommandItem.ComboBoxItems.Item(IncrementComboIndex()).Switch = "persistent"
        CommandItem.ConcatenateTextValueToPrevText = True : CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        CommandItem.SyntaxPosition = ItemDisplayPosition
        ReDim Preserve InitializeNetshInterfaceIPDeleteAddressData.Item(ItemIndex)
        InitializeNetshInterfaceIPDeleteAddressData.Item(ItemIndex) = CommandItem

        '-----------------------------------------------------------------
        Dim Help_ As New MyCommandItem
        ' Built with New rather than InitializeMyCommandItem; this command's help uses "/?"
        ' instead of "?".
        With Help_
            ItemIndex += 1 : ItemDisplayPosition += 1 : .Index = ItemIndex : .DisplayName = "Help" : .Switch = HELP_SWITCH_1
            .ExecuteOnDBLClick = True : .PermanentBgColor = globalHelpItemBackgroundColoR_ : .IsHelpItem = True
            .SyntaxPosition = ItemDisplayPosition
        End With
        ReDim Preserve InitializeNetshInterfaceIPDeleteAddressData.Item(ItemIndex)
        InitializeNetshInterfaceIPDeleteAddressData.Item(ItemIndex) = Help_

        ' There are five slots, 0 to 4, so Count is 5 and positions run 6 to 10.
        InitializeNetshInterfaceIPDeleteAddressData.Count = ItemIndex + 1
    End Function
    '=================================================================================================================================================================================================
End Module
