''' <summary>
''' Builds the input items for a scope DNS configuration command: target server, required target
''' scope, a required reserved IP address box, four two-choice combo boxes and Help, nine items at
''' subscripts 0 to 8. Each combo box entry pairs display text with the value string "0" or "1".
''' Entry indexes come from IncrementComboIndex, which is called once with (True, True) before each
''' box's entries and once with (False, False) per entry, so those calls must stay in that order.
''' Items after the two targets take their SyntaxPosition from the running counts, giving 10 through
''' 15.
''' </summary>
Module DHCP_Server_V4_Scope_Set_DNSConfig
    Public Function InitializeNetshDHCPServerV4ScopeSetDNSConfigData() As MyCommandItemCollection

        Dim citems As MyCommandItemCollection
        citems = New MyCommandItemCollection()
        citems.ExtractDataOfSelectedItemOnly = False
        citems.IsEndOfBranch = True
        citems.CurrentlySelectedItemIndex = -1

        Dim ci1 As New MyCommandItem()
        Dim index As Integer = -1
        ' counts is 9 after the two target items, so the reserved IP address box gets 10, Enable
        ' 11, update 12, lookup 13, non dynamic 14 and Help 15.
        Dim counts As Integer = 4 + 1 + 2

        ' command item 1 level 1 "target server" 
        ci1 = InitializeMyCommandItem()
        index += 1
        counts += 1
        ci1.Index = index
        ci1.DisplayName = "target server"
        ci1.SharedValuesGroupIndex = 9
        ci1.InputControlType = InputControlTypeEnum.TextBox
        ci1.AutoQuote = True
        ci1.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ci1.SyntaxPosition = 4
        ReDim Preserve citems.Item(index)
        citems.Item(index) = ci1

        ' command item 2 level 1 "target scope" 
        ci1 = InitializeMyCommandItem()
        index += 1
        counts += 1
        ci1.Index = index
        ci1.DisplayName = "target scope"
        ci1.SharedValuesGroupIndex = 77
        ci1.InputControlType = InputControlTypeEnum.TextBox
        ci1.IsRequired = True
        ci1.AutoQuote = True
        ci1.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ci1.SyntaxPosition = 7
        ReDim Preserve citems.Item(index)
        citems.Item(index) = ci1

        ' command item 3 level 1 "reserved IP address" 
        ci1 = InitializeMyCommandItem()
        index += 1
        counts += 1
        ci1.Index = index
        ci1.DisplayName = "Reserved IP address"
        ci1.InputControlType = InputControlTypeEnum.TextBox
        ci1.IsRequired = True
        ci1.AutoQuote = True
        ci1.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ci1.SyntaxPosition = counts
        ReDim Preserve citems.Item(index)
        citems.Item(index) = ci1

        ' command item 4 level 1 "enable" 
        ci1 = InitializeMyCommandItem()
        index += 1
        counts += 1
        ci1.Index = index
        ci1.DisplayName = "Enable"
        ci1.InputControlType = InputControlTypeEnum.ComboBox
        ' Enable is the only combo box in this form marked IsRequired; update, lookup and non
        ' dynamic leave it unset.
        ci1.IsRequired = True
        ci1.AutoQuote = True
        ' This (True, True) call comes before the box's first SetComboBoxData, and each entry then
        ' takes its index from a fresh (False, False) call made inside its argument list.
        IncrementComboIndex(True, True)
        ' In this box and the three below, the "0" entry is added before the "1" entry.
        SetComboBoxData(ci1.ComboBoxItems, "Disable DNS dynamic update of DNS client information", "0", IncrementComboIndex(False, False))
        SetComboBoxData(ci1.ComboBoxItems, "Enable DNS dynamic update of DNS client information", "1", IncrementComboIndex(False, False))
        ci1.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ci1.SyntaxPosition = counts
        ReDim Preserve citems.Item(index)
        citems.Item(index) = ci1

        ' command item 5 level 1 "update" 
        ci1 = InitializeMyCommandItem()
        index += 1
        counts += 1
        ci1.Index = index
        ci1.DisplayName = "update"
        ci1.InputControlType = InputControlTypeEnum.ComboBox
        ci1.AutoQuote = True
        IncrementComboIndex(True, True)
        SetComboBoxData(ci1.ComboBoxItems, "Update according to client request", "0", IncrementComboIndex(False, False))
        SetComboBoxData(ci1.ComboBoxItems, "Always update forward and reverse lookups", "1", IncrementComboIndex(False, False))
        ci1.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ci1.SyntaxPosition = counts
        ReDim Preserve citems.Item(index)
        citems.Item(index) = ci1

        ' command item 6 level 1 "lookup" 
        ci1 = InitializeMyCommandItem()
        index += 1
        counts += 1
        ci1.Index = index
        ci1.DisplayName = "lookup"
        ci1.InputControlType = InputControlTypeEnum.ComboBox
        ci1.AutoQuote = True
        IncrementComboIndex(True, True)
        SetComboBoxData(ci1.ComboBoxItems, "Disable lookups.", "0", IncrementComboIndex(False, False))
        SetComboBoxData(ci1.ComboBoxItems, "Enable lookups", "1", IncrementComboIndex(False, False))
        ci1.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ci1.SyntaxPosition = counts
        ReDim Preserve citems.Item(index)
        citems.Item(index) = ci1

        ' command item 7 level 1 "nonDynamic" 
        ci1 = InitializeMyCommandItem()
        index += 1
        counts += 1
        ci1.Index = index
        ' Each combo item repeats the same steps: InitializeMyCommandItem, the index and counts
        ' step, the (True, True) call, two entries, then ReDim Preserve and store. A new box must
        ' follow the same order.
        ci1.DisplayName = "non dynamic"
        ci1.InputControlType = InputControlTypeEnum.ComboBox
        ci1.AutoQuote = True
        IncrementComboIndex(True, True)
        SetComboBoxData(ci1.ComboBoxItems, "Disable updates", "0", IncrementComboIndex(False, False))
        SetComboBoxData(ci1.ComboBoxItems, "Enable updates", "1", IncrementComboIndex(False, False))
        ci1.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ci1.SyntaxPosition = counts
        ReDim Preserve citems.Item(index)
        citems.Item(index) = ci1

        ' command Help
        Dim sitem As MyCommandItem
        index += 1
        counts += 1
        sitem.Index = index
        sitem.DisplayName = "Help"
        sitem.Switch = "?"
        sitem.ExecuteOnDBLClick = True
        sitem.PermanentBgColor = globalHelpItemBackgroundColoR_
        sitem.IsHelpItem = True
        sitem.SyntaxPosition = counts
        ReDim Preserve citems.Item(index)
        citems.Item(index) = sitem

        ' index is 8 after Help, so Count becomes 9.
        citems.Count = index + 1

        Return citems
    End Function
End Module
