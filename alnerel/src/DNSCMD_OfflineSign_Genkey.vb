''' <summary>
''' Builds the item list for the offline-sign key generation command. Index 0 is the shared
''' server-switch entry. After it come an algorithm combo, flag and length text boxes, a zone name,
''' a certificate-store combo with a dependent friendly-name box, validity start and end boxes, and
''' help. Items are created with InitializeMyCommandItem, numbered by IndexCounter, positioned by
''' SyntaxCounter and appended with ReDim Preserve, which keeps the earlier items while adding a
''' slot. Count is set from the last index so callers see all ten entries.
''' </summary>
Module DNSCMD_OfflineSign_Genkey
    Public Function InitializeDNSCMDOfflineSignGenKeyData() As MyCommandItemCollection
        Dim myCMDData As New MyCommandItemCollection
        myCMDData.ExtractDataOfSelectedItemOnly = False
        myCMDData.IsEndOfBranch = True
        myCMDData.CurrentlySelectedItemIndex = -1
        Dim myItem As New MyCommandItem
        Dim IndexCounter As Int32 = -1
        ' Starts at 3, and each option item steps it by 2. That puts the algorithm combo at 5,
        ' flags at 7, length at 9, zone at 11, store at 13, friendly name at 15, valid-from at 17
        ' and valid-to at 19. Help lands at 20 after a step of 1.
        Dim SyntaxCounter As Int32 = 3

        IndexCounter += 1
        ' Index 0 holds the shared server-switch entry, placed without touching SyntaxCounter.
        ReDim Preserve myCMDData.Item(IndexCounter)
        myCMDData.Item(IndexCounter) = _DNSCMD_Server_shared_switch.InitializeDNSCMDServerSharedSwitchData()

        '/flags <Flags>
        'Command: dnscmd[ServerName] /OfflineSign /GenKey /alg<Algorithm> [/flags<Flags>] [/length<Length>] /zone <FQDN> /sscert <StoreName>[ / friendlyname <Certificate Friendly Name>] [/validfrom <YYYYMMDDhhmmss >] [/validto <YYYYMMDDhhmmss >]
        myItem = InitializeMyCommandItem()
        IndexCounter += 1 : SyntaxCounter += 2
        myItem.Index = IndexCounter
        myItem.DisplayName = "key algorithm mnemonic string"
        myItem.Switch = "/alg"
        myItem.IsRequired = True
        myItem.InputControlType = InputControlTypeEnum.ComboBox
        myItem.AutoQuote = True

        'Algorithm types for signing the zone.
        'RSASHA1
        'NSEC3RSASHA1
        'RSASHA256
        'RSASHA512
        'ECDSAP256SHA256
        'ECDSAP384SHA384
        IncrementComboIndex(True, True)
        ' Each entry uses the same text for its label and its switch, so the value carried is the
        ' algorithm name itself. Entries get their slots from successive
        ' IncrementComboIndex(False, False) calls after the True, True call above, in the listed
        ' order.
        SetComboBoxData(myItem.ComboBoxItems, "RSASHA1", "RSASHA1", IncrementComboIndex(False, False))
        SetComboBoxData(myItem.ComboBoxItems, "NSEC3RSASHA1", "NSEC3RSASHA1", IncrementComboIndex(False, False))
        SetComboBoxData(myItem.ComboBoxItems, "RSASHA256", "RSASHA256", IncrementComboIndex(False, False))
        SetComboBoxData(myItem.ComboBoxItems, "RSASHA512", "RSASHA512", IncrementComboIndex(False, False))
        SetComboBoxData(myItem.ComboBoxItems, "ECDSAP256SHA256", "ECDSAP256SHA256", IncrementComboIndex(False, False))
        SetComboBoxData(myItem.ComboBoxItems, "ECDSAP384SHA384", "ECDSAP384SHA384", IncrementComboIndex(False, False))

        myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myItem.SyntaxPosition = SyntaxCounter
        ReDim Preserve myCMDData.Item(IndexCounter)
        myCMDData.Item(IndexCounter) = myItem

        myItem = InitializeMyCommandItem()
        IndexCounter += 1 : SyntaxCounter += 2
        myItem.Index = IndexCounter
        myItem.DisplayName = "Key flags"
        myItem.Switch = "/flags"
        myItem.InputControlType = InputControlTypeEnum.TextBox
        myItem.AutoQuote = True
        myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myItem.SyntaxPosition = SyntaxCounter
        ReDim Preserve myCMDData.Item(IndexCounter)
        myCMDData.Item(IndexCounter) = myItem

        myItem = InitializeMyCommandItem()
        IndexCounter += 1 : SyntaxCounter += 2
        myItem.Index = IndexCounter
        myItem.DisplayName = "Key length"
        myItem.Switch = "/length"
        myItem.InputControlType = InputControlTypeEnum.TextBox
        myItem.AutoQuote = True
        myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myItem.SyntaxPosition = SyntaxCounter
        ReDim Preserve myCMDData.Item(IndexCounter)
        myCMDData.Item(IndexCounter) = myItem

        myItem = InitializeMyCommandItem()
        IndexCounter += 1 : SyntaxCounter += 2
        myItem.Index = IndexCounter
        myItem.DisplayName = "Zone name"
        myItem.Switch = "/zone"
        myItem.IsRequired = True
        myItem.InputControlType = InputControlTypeEnum.TextBox
        myItem.AutoQuote = True
        myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myItem.SyntaxPosition = SyntaxCounter
        ReDim Preserve myCMDData.Item(IndexCounter)
        myCMDData.Item(IndexCounter) = myItem

        myItem = InitializeMyCommandItem()
        IndexCounter += 1 : SyntaxCounter += 2
        myItem.Index = IndexCounter
        myItem.DisplayName = "SS certificate"
        myItem.Switch = "/sscert"
        myItem.InputControlType = InputControlTypeEnum.ComboBox
        ' /sscert is marked required in this command, as are /alg and /zone.
        myItem.IsRequired = True
        myItem.AutoQuote = True
        ' As with the algorithm combo, the True, True call precedes the single entry. That entry's
        ' switch, /friendlyname, is what the following item's dependency policy refers to.
        IncrementComboIndex(True, True)
        SetComboBoxData(myItem.ComboBoxItems, "Use friendly name", "/friendlyname", IncrementComboIndex(False, False))
        myItem.ForceTextValueColorToSwitchColor = True

        myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myItem.SyntaxPosition = SyntaxCounter
        ReDim Preserve myCMDData.Item(IndexCounter)
        myCMDData.Item(IndexCounter) = myItem

        myItem = InitializeMyCommandItem()
        IndexCounter += 1 : SyntaxCounter += 2
        myItem.Index = IndexCounter
        myItem.DisplayName = "SS certificate friendly name"
        ' The policy names /sscert and the /friendlyname entry of the store combo, tying this box
        ' to that selection. The item sets no Switch.
        myItem.DependencyPolicies = "/sscert /friendlyname^14~24"
        myItem.InputControlType = InputControlTypeEnum.TextBox
        myItem.AutoQuote = True

        myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myItem.SyntaxPosition = SyntaxCounter
        ReDim Preserve myCMDData.Item(IndexCounter)
        myCMDData.Item(IndexCounter) = myItem


        myItem = InitializeMyCommandItem()
        IndexCounter += 1 : SyntaxCounter += 2
        myItem.Index = IndexCounter
        myItem.DisplayName = "Valid from"
        ' Valid from and valid to are optional text boxes; this code enforces no format on their
        ' values.
        myItem.Switch = "/validfrom"
        myItem.InputControlType = InputControlTypeEnum.TextBox
        myItem.AutoQuote = True
        myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myItem.SyntaxPosition = SyntaxCounter
        ReDim Preserve myCMDData.Item(IndexCounter)
        myCMDData.Item(IndexCounter) = myItem

        myItem = InitializeMyCommandItem()
        IndexCounter += 1 : SyntaxCounter += 2
        myItem.Index = IndexCounter
        myItem.DisplayName = "Valid to"
        myItem.Switch = "/validto"
        myItem.InputControlType = InputControlTypeEnum.TextBox
        myItem.AutoQuote = True

        myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myItem.SyntaxPosition = SyntaxCounter
        ReDim Preserve myCMDData.Item(IndexCounter)
        myCMDData.Item(IndexCounter) = myItem


        ' Help is built with New rather than InitializeMyCommandItem and is flagged IsHelpItem. It
        ' takes the final index and syntax position, 20 here.
        Dim myHelpItem As New MyCommandItem
        IndexCounter += 1 : SyntaxCounter += 1
        myHelpItem.Index = IndexCounter
        myHelpItem.DisplayName = "Help"
        myHelpItem.Switch = "/?"
        myHelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        myHelpItem.IsHelpItem = True
        myHelpItem.SyntaxPosition = SyntaxCounter
        ReDim Preserve myCMDData.Item(IndexCounter)
        myCMDData.Item(IndexCounter) = myHelpItem

        ' Ten items (indices 0 to 9) were added, so Count is 10.
        myCMDData.Count = IndexCounter + 1
        Return myCMDData
    End Function

End Module
