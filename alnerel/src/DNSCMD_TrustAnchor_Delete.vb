''' <summary>
''' Builds the ordered list of input items from which a form assembles a command line for a DNSKEY
''' or DS record: node name, RR type, key fields, digest fields, a confirmation switch and help.
''' Slot 0 holds the item returned by InitializeDNSCMDServerSharedSwitchData. Each argument is then
''' made by InitializeMyCommandItem, filled in, and stored in the next slot. Two counters run
''' through the whole function: ii gives both the slot and the item's Index, and i_syntax_order
''' gives each item a rising SyntaxPosition. Items tied to one RR type carry a DependencyPolicies
''' string that begins with that type's combo value.
''' </summary>
Module DNSCMD_TrustAnchor_Delete
    Function InitializeDNSCMDTrustAnchorDeleteData() As MyCommandItemCollection

        'Objects used in this function
        '------------------------------
        Dim nn As MyCommandItem
        Dim rr As New MyCommandItemCollection
        Dim ii As Integer

        '   INITIALIZE RR
        '   ------------
        rr.ExtractDataOfSelectedItemOnly = False
        rr.IsEndOfBranch = True
        ' -1 lies outside the slots 0 to Count-1 filled below, so it names no item.
        rr.CurrentlySelectedItemIndex = -1

        '   INITIALIZE NN
        '   ------------
        nn = New MyCommandItem

        ' ii starts at -1 so the first increment puts the shared item at slot 0. Every later item
        ' repeats the same steps: increment, ReDim Preserve, assign. ReDim Preserve keeps the
        ' earlier items while the array grows by one slot.
        ii = -1
        ' i_syntax_order starts at 3 and steps by 1 or 2 per item, so positions rise strictly.
        ' Traced: node name 5, RR type 6, Flags 7, Key protocol 9, Key tag 11, Crypto algorithm
        ' 12, Base64 data 14, Digest type 15, Digest 17, force 18, Help 19.
        Dim i_syntax_order As Integer = 3

        '   SHARED SWITCHES
        '   ---------------
        ii += 1
        ReDim Preserve rr.Item(ii)
        ' The shared item is stored as returned; no Index or SyntaxPosition is assigned to it
        ' here.
        rr.Item(ii) = InitializeDNSCMDServerSharedSwitchData()

        '   NODE NAME
        '   --------------
        nn = InitializeMyCommandItem()

        ii += 1
        i_syntax_order += 2

        ' Index must equal the slot ii that the item is stored in. Every item below keeps the same
        ' rule.
        nn.Index = ii
        nn.DisplayName = "node name"
        nn.InputControlType = InputControlTypeEnum.TextBox
        nn.IsRequired = True
        nn.AutoQuote = True
        nn.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        nn.SyntaxPosition = i_syntax_order
        ReDim Preserve rr.Item(ii)
        rr.Item(ii) = nn

        '   RR TYPE
        '   ----------
        nn = InitializeMyCommandItem()

        ii += 1
        i_syntax_order += 1

        nn.Index = ii
        nn.DisplayName = "RR type"
        nn.InputControlType = InputControlTypeEnum.TextAndComboBox
        nn.IsRequired = True
        nn.AutoQuote = True
        ' IncrementComboIndex(True, True) is called once before each combo list. Each entry then
        ' takes the value returned by IncrementComboIndex(False, False), so entries are numbered
        ' in the order they are added. The lowercase values "dnskey" and "ds" are the strings the
        ' dependent items below name in DependencyPolicies.
        IncrementComboIndex(True, True)
        SetComboBoxData(nn.ComboBoxItems, "DNSKEY", "dnskey", IncrementComboIndex(False, False))
        SetComboBoxData(nn.ComboBoxItems, "DS", "ds", IncrementComboIndex(False, False))
        nn.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        nn.SyntaxPosition = i_syntax_order
        ReDim Preserve rr.Item(ii)
        rr.Item(ii) = nn

        '   DNSKEY BRANCH ITEMS
        '   ----------
        '   FLAGS
        '   ---------
        nn = InitializeMyCommandItem()

        ii += 1
        i_syntax_order += 1

        nn.Index = ii
        nn.DisplayName = "Flags"
        ' Flags, Key protocol and Base64 data use "dnskey", while Key tag, Digest type and Digest
        ' use "ds". This keys each group to one of the two RR type combo values.
        nn.DependencyPolicies = "dnskey^1~2"
        nn.InputControlType = InputControlTypeEnum.TextAndComboBox
        nn.AutoQuote = True
        IncrementComboIndex(True, True)
        SetComboBoxData(nn.ComboBoxItems, "Zone Signing Key (Zone Key flag)", "256", IncrementComboIndex(False, False))
        SetComboBoxData(nn.ComboBoxItems, "Key Signing Key (Zone Key flag and Secure Entry Point flag)", "257", IncrementComboIndex(False, False))
        nn.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        nn.SyntaxPosition = i_syntax_order
        ReDim Preserve rr.Item(ii)
        rr.Item(ii) = nn

        '   KEY PROTOCOL
        '   ----------
        nn = InitializeMyCommandItem()

        ii += 1
        i_syntax_order += 2

        nn.Index = ii
        nn.DisplayName = "Key protocol"
        nn.DependencyPolicies = "dnskey^1~2"
        nn.InputControlType = InputControlTypeEnum.TextBox
        nn.AutoQuote = True
        nn.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        nn.SyntaxPosition = i_syntax_order
        ReDim Preserve rr.Item(ii)
        rr.Item(ii) = nn

        '   DS BRANCH ITEMS
        '   ----------
        '   KEY TAG
        '   ---------
        nn = InitializeMyCommandItem()

        ii += 1
        i_syntax_order += 2

        nn.Index = ii
        nn.DisplayName = "Key tag"
        nn.DependencyPolicies = "ds^1~2"
        nn.InputControlType = InputControlTypeEnum.TextBox
        nn.AutoQuote = True
        nn.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        nn.SyntaxPosition = i_syntax_order
        ReDim Preserve rr.Item(ii)
        rr.Item(ii) = nn


        '   CRYPTO ALGORITHM
        '   ----------
        nn = InitializeMyCommandItem()

        ' Unlike the items around it, Crypto algorithm sets no DependencyPolicies and leaves
        ' IsRequired as InitializeMyCommandItem sets it.
        ii += 1
        i_syntax_order += 1

        nn.Index = ii
        nn.DisplayName = "Crypto algorithm"
        nn.InputControlType = InputControlTypeEnum.TextAndComboBox
        nn.AutoQuote = True
        IncrementComboIndex(True, True)
        SetComboBoxData(nn.ComboBoxItems, "RSA-SHA1", "5", IncrementComboIndex(False, False))
        SetComboBoxData(nn.ComboBoxItems, "RSA-SHA1 (NSEC3)", "7", IncrementComboIndex(False, False))
        SetComboBoxData(nn.ComboBoxItems, "RSASHA256", "8", IncrementComboIndex(False, False))
        SetComboBoxData(nn.ComboBoxItems, "RSASHA512", "10", IncrementComboIndex(False, False))
        SetComboBoxData(nn.ComboBoxItems, "ECDSAP256SHA256 (TBD)", "253", IncrementComboIndex(False, False))
        SetComboBoxData(nn.ComboBoxItems, "ECDSAP384SHA384 (TBD)", "254", IncrementComboIndex(False, False))
        nn.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        nn.SyntaxPosition = i_syntax_order
        ReDim Preserve rr.Item(ii)
        rr.Item(ii) = nn

        '   BASE64 DATA
        '   ------------
        nn = InitializeMyCommandItem()

        ' Base64 data comes after Crypto algorithm and is keyed to "dnskey" again, so the dnskey
        ' and ds items are interleaved by slot rather than grouped.
        ii += 1
        i_syntax_order += 2

        nn.Index = ii
        nn.DisplayName = "Base64 data"
        nn.DependencyPolicies = "dnskey^1~2"
        nn.InputControlType = InputControlTypeEnum.TextBox
        nn.AutoQuote = True
        nn.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        nn.SyntaxPosition = i_syntax_order
        ReDim Preserve rr.Item(ii)
        rr.Item(ii) = nn

        '   DIGEST TYPE
        '   -----------
        nn = InitializeMyCommandItem()

        ii += 1
        i_syntax_order += 1

        nn.Index = ii
        nn.DisplayName = "Digest type"
        nn.DependencyPolicies = "ds^1~2"
        nn.InputControlType = InputControlTypeEnum.TextAndComboBox
        nn.AutoQuote = True
        IncrementComboIndex(True, True)
        SetComboBoxData(nn.ComboBoxItems, "SHA-1", "1", IncrementComboIndex(False, False))
        SetComboBoxData(nn.ComboBoxItems, "SHA-256", "2", IncrementComboIndex(False, False))
        nn.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        nn.SyntaxPosition = i_syntax_order
        ReDim Preserve rr.Item(ii)
        rr.Item(ii) = nn

        '   DIGEST
        '   -------
        nn = InitializeMyCommandItem()

        ii += 1
        i_syntax_order += 2

        nn.Index = ii
        nn.DisplayName = "Digest"
        nn.DependencyPolicies = "ds^1~2"
        nn.InputControlType = InputControlTypeEnum.TextBox
        nn.AutoQuote = True
        nn.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        nn.SyntaxPosition = i_syntax_order
        ReDim Preserve rr.Item(ii)
        rr.Item(ii) = nn

        '   FORCE
        '   ------------
        nn = InitializeMyCommandItem()

        ii += 1
        i_syntax_order += 1

        nn.Index = ii
        nn.DisplayName = "Execute without asking for confirmation"
        ' Among the items built here, only force and Help carry a Switch; the others supply bare
        ' values.
        nn.Switch = "/f"
        nn.InputControlType = InputControlTypeEnum.CheckBox
        nn.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        nn.SyntaxPosition = i_syntax_order
        ReDim Preserve rr.Item(ii)
        rr.Item(ii) = nn

        '   SHOW HELP
        '   -------------
        Dim p_mnuHELP As New MyCommandItem

        ' The help item is made with New rather than InitializeMyCommandItem, so it gets no
        ' InputControlType here; IsHelpItem marks it, and it takes the last slot.
        ii += 1
        i_syntax_order += 1

        p_mnuHELP.Index = ii
        p_mnuHELP.DisplayName = "Help"
        p_mnuHELP.Switch = "/?"
        p_mnuHELP.PermanentBgColor = globalHelpItemBackgroundColoR_
        p_mnuHELP.IsHelpItem = True
        p_mnuHELP.SyntaxPosition = i_syntax_order
        ReDim Preserve rr.Item(ii)
        rr.Item(ii) = p_mnuHELP

        ' Count is the number of filled slots. ii ends at 11, so Count is 12: the shared item, ten
        ' argument items and Help.
        rr.Count = ii + 1
        Return rr
    End Function

End Module
