''' <summary>
''' Builds the input items for turning name protection on or off for a scope: target server,
''' required target scope, an Enable combo box with the switch "enable=", and Help, at subscripts 0
''' to 3. The combo box holds two entries, each pairing a label with the value string "1" or "0".
''' Items are appended one at a time with ReDim Preserve, and Count is set from the final index.
''' </summary>
Module DHCP_Server_V4_Scope_Set_NameProtection
    Public Function InitializeNetshDHCPServerV4ScopeSetNameProtectionData() As MyCommandItemCollection

        Dim citems As MyCommandItemCollection
        citems = New MyCommandItemCollection()
        citems.ExtractDataOfSelectedItemOnly = False
        citems.IsEndOfBranch = True
        citems.CurrentlySelectedItemIndex = -1

        Dim ci1 As New MyCommandItem()
        Dim index As Integer = -1
        ' counts goes to 8 and then 9 for the two targets, so the Enable box gets SyntaxPosition
        ' 10 and Help gets 11.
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

        ' command item 3 level 1 "enable" 
        ci1 = InitializeMyCommandItem()
        index += 1
        counts += 1
        ci1.Index = index
        ci1.DisplayName = "Enable"
        ci1.Switch = "enable="
        ci1.InputControlType = InputControlTypeEnum.ComboBox
        ci1.AutoQuote = True
        ' Call this with (True, True) before the entries; each entry's index then comes from a
        ' (False, False) call in its own argument list.
        IncrementComboIndex(True, True)
        ' Here "1" is added before "0", the reverse of the DNS configuration form, so the first
        ' entry added carries the value 1.
        SetComboBoxData(ci1.ComboBoxItems, "Enable", "1", IncrementComboIndex(False, False))
        SetComboBoxData(ci1.ComboBoxItems, "Disable", "0", IncrementComboIndex(False, False))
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

        citems.Count = index + 1

        Return citems
    End Function
End Module
