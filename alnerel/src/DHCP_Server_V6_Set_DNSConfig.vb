''' <summary>
''' Builds the leaf form for setting DNS dynamic update behaviour: a target server text box, three
''' combo boxes whose entries pair a label with the value placed in the command, and a help entry.
''' Each item starts from InitializeMyCommandItem, takes its index and syntax position from two
''' counters advanced together, and is stored in a newly grown slot of the array. The collection is
''' flagged end of branch and is not limited to the selected item, unlike the menus above it.
''' </summary>
Module DHCP_Server_V6_Set_DNSConfig
    Public Function InitializeNetshDHCPServerV6SetDNSConfigData() As MyCommandItemCollection
        InitializeNetshDHCPServerV6SetDNSConfigData.ExtractDataOfSelectedItemOnly = False
        InitializeNetshDHCPServerV6SetDNSConfigData.IsEndOfBranch = True
        InitializeNetshDHCPServerV6SetDNSConfigData.CurrentlySelectedItemIndex = -1
        Dim MyItem As MyCommandItem = New MyCommandItem
        Dim Index As Int32 = -1
        ' Position starts at the set menu's 7 and is bumped before each item, so Enable gets 9,
        ' Update 10, Lookup 11 and Help 12.
        Dim SyntaxPosition As Int32 = 7
        'TargetServer
        MyItem = InitializeMyCommandItem()
        Index += 1
        SyntaxPosition += 1
        MyItem.Index = Index
        MyItem.DisplayName = "target server"
        ' Group 9 is also used by the target server item in the option value form, so keep the two
        ' equal.
        MyItem.SharedValuesGroupIndex = 9
        MyItem.InputControlType = InputControlTypeEnum.TextBox
        MyItem.AutoQuote = True
        MyItem.PermanentBgColor = alnerel.globalItemGroup_1_BackgroundColoR_
        ' A fixed 4 replaces the running counter, which still advanced to 8, so later items keep
        ' their numbering; 4 sits below the 6 and 7 of the menu levels.
        MyItem.SyntaxPosition = 4
        ReDim Preserve InitializeNetshDHCPServerV6SetDNSConfigData.Item(Index)
        InitializeNetshDHCPServerV6SetDNSConfigData.Item(Index) = MyItem
        'Enable/disable dynamic updates for DNS client information
        MyItem = InitializeMyCommandItem()
        Index += 1
        SyntaxPosition += 1
        MyItem.Index = Index
        MyItem.DisplayName = "Enable"
        MyItem.InputControlType = InputControlTypeEnum.ComboBox
        ' Only Enable is required in this form, and Update and Lookup may be left unset.
        MyItem.IsRequired = True
        MyItem.AutoQuote = True
        ' Every combo in these forms is preceded by this call with both flags True, and its
        ' entries then take their index argument from calls with both flags False, in listed
        ' order; keep that order when adding entries.
        Call alnerel.IncrementComboIndex(True, True)
        Call alnerel.SetComboBoxData(MyItem.ComboBoxItems, "Enable DNS dynamic updates of DNS client information", "1", alnerel.IncrementComboIndex(False, False))
        Call alnerel.SetComboBoxData(MyItem.ComboBoxItems, "Disable DNS dynamic updates of DNS client information", "0", alnerel.IncrementComboIndex(False, False))
        MyItem.PermanentBgColor = alnerel.globalItemGroup_1_BackgroundColoR_
        MyItem.SyntaxPosition = SyntaxPosition
        ReDim Preserve InitializeNetshDHCPServerV6SetDNSConfigData.Item(Index)
        InitializeNetshDHCPServerV6SetDNSConfigData.Item(Index) = MyItem
        'Update / Always update
        MyItem = InitializeMyCommandItem()
        Index += 1
        SyntaxPosition += 1
        MyItem.Index = Index
        MyItem.DisplayName = "Update"
        MyItem.InputControlType = InputControlTypeEnum.ComboBox
        MyItem.AutoQuote = True
        Call alnerel.IncrementComboIndex(True, True)
        Call alnerel.SetComboBoxData(MyItem.ComboBoxItems, "Update according to client request", "0", alnerel.IncrementComboIndex(False, False))
        Call alnerel.SetComboBoxData(MyItem.ComboBoxItems, "Always update", "1", alnerel.IncrementComboIndex(False, False))
        MyItem.PermanentBgColor = alnerel.globalItemGroup_1_BackgroundColoR_
        MyItem.SyntaxPosition = SyntaxPosition
        ReDim Preserve InitializeNetshDHCPServerV6SetDNSConfigData.Item(Index)
        InitializeNetshDHCPServerV6SetDNSConfigData.Item(Index) = MyItem
        'Lookup
        MyItem = InitializeMyCommandItem()
        Index += 1
        SyntaxPosition += 1
        MyItem.Index = Index
        MyItem.DisplayName = "Lookup"
        MyItem.InputControlType = InputControlTypeEnum.ComboBox
        MyItem.AutoQuote = True
        Call alnerel.IncrementComboIndex(True, True)
        Call alnerel.SetComboBoxData(MyItem.ComboBoxItems, "Disable lookups for clients when lease expires", "0", alnerel.IncrementComboIndex(False, False))
        Call alnerel.SetComboBoxData(MyItem.ComboBoxItems, "Enable lookups for clients when lease expires", "1", alnerel.IncrementComboIndex(False, False))
        MyItem.PermanentBgColor = alnerel.globalItemGroup_1_BackgroundColoR_
        MyItem.SyntaxPosition = SyntaxPosition
        ReDim Preserve InitializeNetshDHCPServerV6SetDNSConfigData.Item(Index)
        InitializeNetshDHCPServerV6SetDNSConfigData.Item(Index) = MyItem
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

        ReDim Preserve InitializeNetshDHCPServerV6SetDNSConfigData.Item(Index)
        InitializeNetshDHCPServerV6SetDNSConfigData.Item(Index) = MyHelpItem

        ' Five items end at index 4, so Count is 5.
        InitializeNetshDHCPServerV6SetDNSConfigData.Count = Index + 1
        Return InitializeNetshDHCPServerV6SetDNSConfigData
    End Function
End Module
