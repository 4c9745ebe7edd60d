''' <summary>
''' Builds the input items for the command line shown in the COMMAND comment: a required zone name
''' followed by optional key and timing settings. Slot 0 holds the shared switch item. Each later
''' item is made by InitializeMyCommandItem, filled in and stored at slot ii, which also becomes its
''' Index. i_syntax_order gives each item a rising SyntaxPosition, and Help takes the last slot and
''' position. Only Zone name is marked required here; every other option is left as
''' InitializeMyCommandItem sets it.
''' </summary>
Module DNSCMD_Zone_AddSKD
    Function InitializeDNSCMDZoneAddSKDData() As MyCommandItemCollection

        'Objects used in this function
        '------------------------------
        Dim nn As MyCommandItem
        Dim rr As New MyCommandItemCollection
        Dim ii As Integer

        '   INITIALIZE RR
        '   ------------
        rr.ExtractDataOfSelectedItemOnly = False
        rr.IsEndOfBranch = True
        rr.CurrentlySelectedItemIndex = -1

        '   INITIALIZE NN
        '   ------------
        nn = New MyCommandItem

        ii = -1
        ' Traced positions: Zone name 5, /alg 6, /length 8, /ksp 10, /flags 12, store keys 13,
        ' /initialrolloveroffset 15, /dnskeysignaturevalidityperiod 17, /dssignaturevalidityperiod
        ' 19, /standardsignaturevalidityperiod 21, /rolloverperiod 23, Help 24.
        Dim i_syntax_order As Integer = 3

        '   COMMAND
        '   -------
        '   dnscmd [ServerName] /Zone_AddSKD ZoneName [/alg KeyAlgorithmMnemonic] [/length KeyLength] [/KSP KeyStorageProviderName] [/flags KeyFlags] [/storekeysinad | /donotstorekeysinad]
        '   [/initialrolloveroffset InitialRolloverOffsetInSeconds] [/dnskeysignaturevalidityperiod DNSKeySignatureValidityPeriodInSeconds]
        '   [/dssignaturevalidityperiod DSSignatureValidityPeriodInSeconds] [/standardsignaturevalidityperiod StandardSignatureValidityPeriodInSeconds]
        '   [/rolloverperiod RolloverPeriodInSeconds]


        '   SHARED SWITCHES
        '   ---------------
        ii += 1
        ReDim Preserve rr.Item(ii)
        ' The shared item is stored as returned, with no Index or SyntaxPosition assigned here.
        rr.Item(ii) = InitializeDNSCMDServerSharedSwitchData()

        '   ZONE NAME
        '   ------------
        nn = InitializeMyCommandItem()

        ii += 1
        i_syntax_order += 2

        nn.Index = ii
        nn.DisplayName = "Zone name"
        nn.InputControlType = InputControlTypeEnum.TextBox
        ' Zone name has no Switch, so it is the bare ZoneName argument that the COMMAND comment
        ' places before all bracketed options.
        nn.IsRequired = True
        nn.AutoQuote = True
        nn.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        nn.SyntaxPosition = i_syntax_order
        ReDim Preserve rr.Item(ii)
        rr.Item(ii) = nn

        '   ALG
        '   -------------
        nn = InitializeMyCommandItem()

        ii += 1
        i_syntax_order += 1

        nn.Index = ii
        nn.DisplayName = "key algorithm mnemonic string"
        ' Every optional value item from here on carries its own Switch, matching the bracketed
        ' "/switch value" pairs in the COMMAND comment. The one exception is the store keys combo,
        ' whose values are switches themselves.
        nn.Switch = "/alg"
        nn.InputControlType = InputControlTypeEnum.TextAndComboBox
        nn.AutoQuote = True
        ' As in the other lists, IncrementComboIndex(True, True) comes before the first entry, and
        ' each entry takes the value returned by IncrementComboIndex(False, False).
        IncrementComboIndex(True, True)
        ' Each algorithm entry uses the same text for display and value, so the chosen mnemonic is
        ' passed on unchanged. The Crypto algorithm list in InitializeDNSCMDTrustAnchorDeleteData
        ' maps its names to numbers instead.
        SetComboBoxData(nn.ComboBoxItems, "RSASHA1", "RSASHA1", IncrementComboIndex(False, False))
        SetComboBoxData(nn.ComboBoxItems, "NSEC3RSASHA1", "NSEC3RSASHA1", IncrementComboIndex(False, False))
        SetComboBoxData(nn.ComboBoxItems, "RSASHA256", "RSASHA256", IncrementComboIndex(False, False))
        SetComboBoxData(nn.ComboBoxItems, "RSASHA512", "RSASHA512", IncrementComboIndex(False, False))
        SetComboBoxData(nn.ComboBoxItems, "ECDSAP256SHA256", "ECDSAP256SHA256", IncrementComboIndex(False, False))
        SetComboBoxData(nn.ComboBoxItems, "ECDSAP384SHA384", "ECDSAP384SHA384", IncrementComboIndex(False, False))
        nn.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        nn.SyntaxPosition = i_syntax_order
        ReDim Preserve rr.Item(ii)
        rr.Item(ii) = nn

        '   LENGTH
        '   ------------
        nn = InitializeMyCommandItem()

        ii += 1
        i_syntax_order += 2

        nn.Index = ii
        nn.DisplayName = "Key length"
        nn.Switch = "/length"
        ' Key length is a free TextBox; nothing in this function checks that it is a number or
        ' limits its range.
        nn.InputControlType = InputControlTypeEnum.TextBox
        nn.AutoQuote = True
        nn.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        nn.SyntaxPosition = i_syntax_order
        ReDim Preserve rr.Item(ii)
        rr.Item(ii) = nn

        '   KSP
        '   -----------
        nn = InitializeMyCommandItem()

        ii += 1
        i_syntax_order += 2

        nn.Index = ii
        nn.DisplayName = "Key storage provider name"
        nn.Switch = "/ksp"
        nn.InputControlType = InputControlTypeEnum.TextBox
        nn.AutoQuote = True
        nn.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        nn.SyntaxPosition = i_syntax_order
        ReDim Preserve rr.Item(ii)
        rr.Item(ii) = nn

        '   FLAGS
        '   ---------
        nn = InitializeMyCommandItem()

        ii += 1
        i_syntax_order += 2

        nn.Index = ii
        nn.DisplayName = "Key flags"
        nn.Switch = "/flags"
        nn.InputControlType = InputControlTypeEnum.TextBox
        nn.AutoQuote = True
        nn.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        nn.SyntaxPosition = i_syntax_order
        ReDim Preserve rr.Item(ii)
        rr.Item(ii) = nn

        '   STOREKEYSINAD
        '   -------------
        nn = InitializeMyCommandItem()

        ii += 1
        i_syntax_order += 1

        nn.Index = ii
        nn.DisplayName = "Store keys in AD"
        ' This one combo stands for the two alternatives "/storekeysinad | /donotstorekeysinad" in
        ' the COMMAND comment. Its values are the switches, so at most one of them can be chosen.
        nn.InputControlType = InputControlTypeEnum.TextAndComboBox
        nn.AutoQuote = True
        IncrementComboIndex(True, True)
        SetComboBoxData(nn.ComboBoxItems, "Yes", "/storekeysinad", IncrementComboIndex(False, False))
        SetComboBoxData(nn.ComboBoxItems, "No", "/donotstorekeysinad", IncrementComboIndex(False, False))
        nn.ForceTextValueColorToSwitchColor = True
        nn.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        nn.SyntaxPosition = i_syntax_order
        ReDim Preserve rr.Item(ii)
        rr.Item(ii) = nn

        '   INITIALROLLOVEROFFSET
        '   ------------
        nn = InitializeMyCommandItem()

        ii += 1
        i_syntax_order += 2

        nn.Index = ii
        ' The offset and the four period items below all take seconds as free text. No numeric
        ' check is made on them in this function.
        nn.DisplayName = "Initial rollover offset (seconds)"
        nn.Switch = "/initialrolloveroffset"
        nn.InputControlType = InputControlTypeEnum.TextBox
        nn.AutoQuote = True
        nn.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        nn.SyntaxPosition = i_syntax_order
        ReDim Preserve rr.Item(ii)
        rr.Item(ii) = nn

        '   DNSKEYSIGNATUREVALIDITYPERIOD INSECONDS
        '   --------------------------------------
        nn = InitializeMyCommandItem()

        ii += 1
        i_syntax_order += 2

        nn.Index = ii
        nn.DisplayName = "DNSKEY signature validity period (seconds)"
        nn.Switch = "/dnskeysignaturevalidityperiod"
        nn.InputControlType = InputControlTypeEnum.TextBox
        nn.AutoQuote = True
        nn.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        nn.SyntaxPosition = i_syntax_order
        ReDim Preserve rr.Item(ii)
        rr.Item(ii) = nn

        '   DSSIGNATUREVALIDITYPERIOD INSECONDS
        '   -------------------------------
        nn = InitializeMyCommandItem()

        ii += 1
        i_syntax_order += 2

        nn.Index = ii
        nn.DisplayName = "DS signature validity period (seconds)"
        nn.Switch = "/dssignaturevalidityperiod"
        nn.InputControlType = InputControlTypeEnum.TextBox
        nn.AutoQuote = True
        nn.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        nn.SyntaxPosition = i_syntax_order
        ReDim Preserve rr.Item(ii)
        rr.Item(ii) = nn

        '   STANDARDSIGNATUREVALIDITYPERIOD INSECONDS
        '   -----------------------------------------
        nn = InitializeMyCommandItem()

        ii += 1
        i_syntax_order += 2

        nn.Index = ii
        nn.DisplayName = "Standard signature validity period (seconds)"
        nn.Switch = "/standardsignaturevalidityperiod"
        nn.InputControlType = InputControlTypeEnum.TextBox
        nn.AutoQuote = True
        nn.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        nn.SyntaxPosition = i_syntax_order
        ReDim Preserve rr.Item(ii)
        rr.Item(ii) = nn

        '   ROLLOVERPERIOD INSECONDS
        '   ------------------------------
        nn = InitializeMyCommandItem()

        ii += 1
        i_syntax_order += 2

        nn.Index = ii
        nn.DisplayName = "Rollover period (seconds)"
        nn.Switch = "/rolloverperiod"
        nn.InputControlType = InputControlTypeEnum.TextBox
        nn.AutoQuote = True
        nn.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        nn.SyntaxPosition = i_syntax_order
        ReDim Preserve rr.Item(ii)
        rr.Item(ii) = nn

        '   SHOW HELP
        '   -------------
        Dim p_mnuHELP As New MyCommandItem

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

        ' ii ends at 12, so Count is 13: the shared item, eleven option items and Help.
        rr.Count = ii + 1
        Return rr
    End Function

End Module
