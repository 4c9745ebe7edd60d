''' <summary>
''' Builds the input-field list for setting DNS dynamic-update behaviour on a reservation in an IPv6
''' scope: optional target server, required target scope and reserved IP address, then three combo
''' boxes with switches enable=, update= and lookup=, and a Help entry. Each combo box is filled
''' with caption and value pairs whose values are "0" or "1". Fields are appended in block order to
''' the returned collection's Item array with Index equal to slot, and Count is set from the final
''' index.
''' </summary>
Module DHCP_Server_V6_Scope_Set_DNSConfig

    Public Function InitializeNetshDHCPServerV6ScopeSetDNSConfigData() As MyCommandItemCollection

        InitializeNetshDHCPServerV6ScopeSetDNSConfigData.ExtractDataOfSelectedItemOnly = False
        InitializeNetshDHCPServerV6ScopeSetDNSConfigData.IsEndOfBranch = True
        InitializeNetshDHCPServerV6ScopeSetDNSConfigData.CurrentlySelectedItemIndex = -1

        Dim Item As New MyCommandItem

        ' Starts at -1 because each block increments before storing, which gives the server slot 0
        ' and help slot 6.
        Dim ItemIndex As Integer = -1
        ' With LastSyntaxIndex = 7 the reserved IP gets 10, enable 11, update 12, lookup 13 and
        ' help 14.
        Dim ItemSyntaxPos As Integer = LastSyntaxIndex

        '//---FIRST ITEM
        Item = InitializeMyCommandItem()

        ItemIndex = ItemIndex + 1
        ItemSyntaxPos = ItemSyntaxPos + 1
        Item.Index = ItemIndex
        Item.DisplayName = "target server"
        Item.SharedValuesGroupIndex = NetcommandsShareValuesGroupNo.SVG_TARGET_SERVER
        Item.InputControlType = InputControlTypeEnum.TextBox
        Item.AutoQuote = True
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' Constant 4, so the server position ignores both LastSyntaxIndex and the counter.
        Item.SyntaxPosition = 4

        ReDim Preserve InitializeNetshDHCPServerV6ScopeSetDNSConfigData.Item(ItemIndex)
        InitializeNetshDHCPServerV6ScopeSetDNSConfigData.Item(ItemIndex) = Item


        '//---SECOND ITEM

        Item = InitializeMyCommandItem()

        ItemIndex = ItemIndex + 1
        ItemSyntaxPos = ItemSyntaxPos + 1
        Item.Index = ItemIndex
        Item.DisplayName = "target scope"
        Item.SharedValuesGroupIndex = NetcommandsShareValuesGroupNo.SVG_TARGET_V6_SCOPE
        Item.InputControlType = InputControlTypeEnum.TextBox
        Item.IsRequired = True
        Item.AutoQuote = True
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' LastSyntaxIndex is used directly, so the counter value used up here (9 when
        ' LastSyntaxIndex is 7) goes to no field.
        Item.SyntaxPosition = LastSyntaxIndex

        ReDim Preserve InitializeNetshDHCPServerV6ScopeSetDNSConfigData.Item(ItemIndex)
        InitializeNetshDHCPServerV6ScopeSetDNSConfigData.Item(ItemIndex) = Item

        '//---THIRD ITEM

        Item = InitializeMyCommandItem()

        ItemIndex = ItemIndex + 1
        ItemSyntaxPos = ItemSyntaxPos + 1
        Item.Index = ItemIndex
        Item.DisplayName = "Reserved IP address"
        Item.InputControlType = InputControlTypeEnum.TextBox
        Item.IsRequired = True
        Item.AutoQuote = True
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = ItemSyntaxPos

        ReDim Preserve InitializeNetshDHCPServerV6ScopeSetDNSConfigData.Item(ItemIndex)
        InitializeNetshDHCPServerV6ScopeSetDNSConfigData.Item(ItemIndex) = Item

        '//---FOURTH ITEM

        Item = InitializeMyCommandItem()

        ItemIndex = ItemIndex + 1
        ItemSyntaxPos = ItemSyntaxPos + 1
        Item.Index = ItemIndex
        Item.DisplayName = "Enable"
        Item.Switch = "enable="
        Item.InputControlType = InputControlTypeEnum.ComboBox
        ' Enable is the only required combo box; update and lookup leave IsRequired unset.
        Item.IsRequired = True
        Item.AutoQuote = True
        'FILL COMBOBOX DATA
        IncrementComboIndex(True, True)
        ' Each entry pairs the caption shown to the user with the value "0" or "1"; its index
        ' argument comes from IncrementComboIndex(False, False), called after the (True, True)
        ' call that precedes every combo box's entries.
        SetComboBoxData(Item.ComboBoxItems, "Disable DNS dynamic update of DNS client information", "0", IncrementComboIndex(False, False))
        SetComboBoxData(Item.ComboBoxItems, "Enable DNS dynamic update of DNS client information", "1", IncrementComboIndex(False, False))
        Item.ConcatenateTextValueToPrevText = True
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = ItemSyntaxPos

        ReDim Preserve InitializeNetshDHCPServerV6ScopeSetDNSConfigData.Item(ItemIndex)
        InitializeNetshDHCPServerV6ScopeSetDNSConfigData.Item(ItemIndex) = Item


        '//---FIFTH ITEM

        Item = InitializeMyCommandItem()

        ItemIndex = ItemIndex + 1
        ItemSyntaxPos = ItemSyntaxPos + 1
        Item.Index = ItemIndex
        Item.DisplayName = "update"
        Item.Switch = "update="
        Item.InputControlType = InputControlTypeEnum.ComboBox
        Item.AutoQuote = True
        'FILL COMBOBOX DATA
        IncrementComboIndex(True, True)
        ' Update and lookup follow the same fill sequence as enable, each starting with its own
        ' IncrementComboIndex(True, True) call before its entries.
        SetComboBoxData(Item.ComboBoxItems, "Update according to client request", "0", IncrementComboIndex(False, False))
        SetComboBoxData(Item.ComboBoxItems, "Always update", "1", IncrementComboIndex(False, False))
        Item.ConcatenateTextValueToPrevText = True
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = ItemSyntaxPos

        ReDim Preserve InitializeNetshDHCPServerV6ScopeSetDNSConfigData.Item(ItemIndex)
        InitializeNetshDHCPServerV6ScopeSetDNSConfigData.Item(ItemIndex) = Item


        '//---SIXTH ITEM

        Item = InitializeMyCommandItem()

        ItemIndex = ItemIndex + 1
        ItemSyntaxPos = ItemSyntaxPos + 1
        Item.Index = ItemIndex
        Item.DisplayName = "lookup"
        Item.Switch = "lookup="
        Item.InputControlType = InputControlTypeEnum.ComboBox
        Item.AutoQuote = True
        'FILL COMBOBOX DATA
        IncrementComboIndex(True, True)
        SetComboBoxData(Item.ComboBoxItems, "Disable lookups.", "0", IncrementComboIndex(False, False))
        SetComboBoxData(Item.ComboBoxItems, "Enable lookups", "1", IncrementComboIndex(False, False))
        Item.ConcatenateTextValueToPrevText = True
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = ItemSyntaxPos

        ReDim Preserve InitializeNetshDHCPServerV6ScopeSetDNSConfigData.Item(ItemIndex)
        InitializeNetshDHCPServerV6ScopeSetDNSConfigData.Item(ItemIndex) = Item

        '//------------- help item

        Dim HelpItem As New MyCommandItem

        ItemIndex = ItemIndex + 1
        ItemSyntaxPos = ItemSyntaxPos + 1
        ' Help is built with New instead of InitializeMyCommandItem, so only the values set below
        ' apply.
        HelpItem.Index = ItemIndex
        HelpItem.DisplayName = "Help"
        HelpItem.Switch = "?"
        HelpItem.ExecuteOnDBLClick = True
        HelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        HelpItem.IsHelpItem = True
        HelpItem.SyntaxPosition = ItemSyntaxPos

        ReDim Preserve InitializeNetshDHCPServerV6ScopeSetDNSConfigData.Item(ItemIndex)
        ' Seven fields are stored, so ItemIndex ends at 6 and the Count set next is 7.
        InitializeNetshDHCPServerV6ScopeSetDNSConfigData.Item(ItemIndex) = HelpItem

        'increment count
        InitializeNetshDHCPServerV6ScopeSetDNSConfigData.Count = ItemIndex + 1

    End Function

End Module
