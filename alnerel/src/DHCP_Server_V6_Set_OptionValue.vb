''' <summary>
''' Builds the leaf form for setting a DHCPv6 option value: a target server, the option code, its
''' data type, optional user and vendor class names, a force flag, the value itself, and a help
''' entry. Items come from InitializeMyCommandItem, are numbered by an index and a syntax position
''' that both advance once per item, and are stored in a slot added with ReDim Preserve. Code, data
''' type and option value are required, and the rest may be left out. The collection is flagged end
''' of branch, and the count is set from the last index.
''' </summary>
Module DHCP_Server_V6_Set_OptionValue
    Public Function InitializeNetshDHCPServerV6SetOptionValueData() As MyCommandItemCollection
        InitializeNetshDHCPServerV6SetOptionValueData.ExtractDataOfSelectedItemOnly = False
        InitializeNetshDHCPServerV6SetOptionValueData.IsEndOfBranch = True
        InitializeNetshDHCPServerV6SetOptionValueData.CurrentlySelectedItemIndex = -1
        Dim MyItem As MyCommandItem = New MyCommandItem
        Dim Index As Int32 = -1
        ' Each item bumps this counter first, so positions run from 9 for code to 14 for option
        ' value and 15 for help.
        Dim SyntaxPosition As Int32 = 7
        'TargetServer
        MyItem = InitializeMyCommandItem()
        Index += 1
        SyntaxPosition += 1
        MyItem.Index = Index
        MyItem.DisplayName = "target server"
        ' This uses the same group value as the target server item in the DNS config form, so keep
        ' them equal.
        MyItem.SharedValuesGroupIndex = 9
        MyItem.InputControlType = InputControlTypeEnum.TextBox
        MyItem.AutoQuote = True
        MyItem.PermanentBgColor = alnerel.globalItemGroup_1_BackgroundColoR_
        ' This is fixed at 4 as in the DNS config form; the counter still moved to 8, so code gets
        ' 9.
        MyItem.SyntaxPosition = 4
        ReDim Preserve InitializeNetshDHCPServerV6SetOptionValueData.Item(Index)
        InitializeNetshDHCPServerV6SetOptionValueData.Item(Index) = MyItem
        'Option code
        MyItem = InitializeMyCommandItem()
        Index += 1
        SyntaxPosition += 1
        MyItem.Index = Index
        MyItem.DisplayName = "code"
        MyItem.InputControlType = InputControlTypeEnum.TextBox
        MyItem.IsRequired = True
        MyItem.AutoQuote = True
        MyItem.PermanentBgColor = alnerel.globalItemGroup_1_BackgroundColoR_
        MyItem.SyntaxPosition = SyntaxPosition
        ReDim Preserve InitializeNetshDHCPServerV6SetOptionValueData.Item(Index)
        InitializeNetshDHCPServerV6SetOptionValueData.Item(Index) = MyItem
        ' data type
        MyItem = InitializeMyCommandItem()
        Index += 1
        SyntaxPosition += 1
        MyItem.Index = Index
        MyItem.DisplayName = "data type"
        MyItem.InputControlType = InputControlTypeEnum.ComboBox
        MyItem.IsRequired = True
        MyItem.AutoQuote = True
        ' As with every combo here, the call with both flags True comes first, then one call with
        ' both flags False per entry, in listed order.
        Call alnerel.IncrementComboIndex(True, True)
        ' Each entry pairs a display label with a lowercase value, and the value, not the label,
        ' is the second argument.
        Call alnerel.SetComboBoxData(MyItem.ComboBoxItems, "Byte", "byte", alnerel.IncrementComboIndex(False, False))
        Call alnerel.SetComboBoxData(MyItem.ComboBoxItems, "Word", "word", alnerel.IncrementComboIndex(False, False))
        Call alnerel.SetComboBoxData(MyItem.ComboBoxItems, "DWord", "dword", alnerel.IncrementComboIndex(False, False))
        Call alnerel.SetComboBoxData(MyItem.ComboBoxItems, "String", "string", alnerel.IncrementComboIndex(False, False))
        Call alnerel.SetComboBoxData(MyItem.ComboBoxItems, "IPv6 Address", "ipv6address", alnerel.IncrementComboIndex(False, False))
        MyItem.PermanentBgColor = alnerel.globalItemGroup_1_BackgroundColoR_
        MyItem.SyntaxPosition = SyntaxPosition
        ReDim Preserve InitializeNetshDHCPServerV6SetOptionValueData.Item(Index)
        InitializeNetshDHCPServerV6SetOptionValueData.Item(Index) = MyItem
        'User class name
        MyItem = InitializeMyCommandItem()
        Index += 1
        SyntaxPosition += 1
        MyItem.Index = Index
        MyItem.DisplayName = "user class name"
        ' The switch ends in = and the item is marked to concatenate its text value, the same
        ' pairing used by the vendor class item below.
        MyItem.Switch = "user="
        MyItem.InputControlType = InputControlTypeEnum.TextBox
        MyItem.AutoQuote = True
        MyItem.ConcatenateTextValueToPrevText = True
        MyItem.PermanentBgColor = alnerel.globalItemGroup_1_BackgroundColoR_
        MyItem.SyntaxPosition = SyntaxPosition
        ReDim Preserve InitializeNetshDHCPServerV6SetOptionValueData.Item(Index)
        InitializeNetshDHCPServerV6SetOptionValueData.Item(Index) = MyItem
        'Vendor class name
        MyItem = InitializeMyCommandItem()
        Index += 1
        SyntaxPosition += 1
        MyItem.Index = Index
        MyItem.DisplayName = "vendor class name"
        MyItem.Switch = "vendor="
        MyItem.InputControlType = InputControlTypeEnum.TextBox
        MyItem.AutoQuote = True
        MyItem.ConcatenateTextValueToPrevText = True
        MyItem.PermanentBgColor = alnerel.globalItemGroup_1_BackgroundColoR_
        MyItem.SyntaxPosition = SyntaxPosition
        ReDim Preserve InitializeNetshDHCPServerV6SetOptionValueData.Item(Index)
        InitializeNetshDHCPServerV6SetOptionValueData.Item(Index) = MyItem
        ' force flag
        MyItem = InitializeMyCommandItem()
        Index += 1
        SyntaxPosition += 1
        MyItem.Index = Index
        MyItem.DisplayName = "force flag"
        MyItem.InputControlType = InputControlTypeEnum.ComboBox
        MyItem.AutoQuote = True
        Call alnerel.IncrementComboIndex(True, True)
        ' The stored values are the lowercase keywords, not the labels shown.
        Call alnerel.SetComboBoxData(MyItem.ComboBoxItems, "DHCP full force", "dhcpfullforce", alnerel.IncrementComboIndex(False, False))
        Call alnerel.SetComboBoxData(MyItem.ComboBoxItems, "DHCP no force", "dhcpnoforce", alnerel.IncrementComboIndex(False, False))
        MyItem.PermanentBgColor = alnerel.globalItemGroup_1_BackgroundColoR_
        MyItem.SyntaxPosition = SyntaxPosition
        ReDim Preserve InitializeNetshDHCPServerV6SetOptionValueData.Item(Index)
        InitializeNetshDHCPServerV6SetOptionValueData.Item(Index) = MyItem
        ' option value
        MyItem = InitializeMyCommandItem()
        Index += 1
        SyntaxPosition += 1
        MyItem.Index = Index
        MyItem.DisplayName = "option value"
        MyItem.InputControlType = InputControlTypeEnum.TextBox
        ' Option value is the last required item, at position 14, after the optional class names
        ' and force flag.
        MyItem.IsRequired = True
        MyItem.AutoQuote = True
        MyItem.PermanentBgColor = alnerel.globalItemGroup_1_BackgroundColoR_
        MyItem.SyntaxPosition = SyntaxPosition
        ReDim Preserve InitializeNetshDHCPServerV6SetOptionValueData.Item(Index)
        InitializeNetshDHCPServerV6SetOptionValueData.Item(Index) = MyItem
        'Help item
        Dim MyHelpItem As MyCommandItem = New MyCommandItem
        Index += 1
        SyntaxPosition += 1

        MyHelpItem.Index = Index
        MyHelpItem.DisplayName = "Help"
        MyHelpItem.Switch = "?"
        MyHelpItem.ExecuteOnDBLClick = True
        MyHelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        MyHelpItem.IsHelpItem = True
        MyHelpItem.SyntaxPosition = SyntaxPosition

        ReDim Preserve InitializeNetshDHCPServerV6SetOptionValueData.Item(Index)
        InitializeNetshDHCPServerV6SetOptionValueData.Item(Index) = MyHelpItem

        ' Eight items end at index 7, so Count is 8.
        InitializeNetshDHCPServerV6SetOptionValueData.Count = Index + 1
        Return InitializeNetshDHCPServerV6SetOptionValueData
    End Function
End Module
