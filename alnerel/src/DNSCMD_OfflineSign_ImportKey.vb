''' <summary>
''' Builds the item list for the offline-sign key import command: the shared server-switch entry at
''' index 0, then a required key-file box with a file-open browse, key flags, a required zone name,
''' a required certificate-store combo with a dependent friendly-name box, validity start and end
''' boxes, and help. Each item gets its array index from IndexCounter and its syntax position from
''' SyntaxCounter. The array grows one slot at a time with ReDim Preserve, and Count is set to the
''' last index plus one.
''' </summary>
Module DNSCMD_OfflineSign_ImportKey
    Public Function InitializeDNSCMDOfflineSignImportKeyData() As MyCommandItemCollection
        Dim myCMDData As New MyCommandItemCollection
        myCMDData.ExtractDataOfSelectedItemOnly = False
        myCMDData.IsEndOfBranch = True
        myCMDData.CurrentlySelectedItemIndex = -1
        Dim myItem As New MyCommandItem
        Dim IndexCounter As Int32 = -1
        Dim SyntaxCounter As Int32 = 3

        IndexCounter += 1
        ReDim Preserve myCMDData.Item(IndexCounter)
        myCMDData.Item(IndexCounter) = _DNSCMD_Server_shared_switch.InitializeDNSCMDServerSharedSwitchData()

        '/flags <Flags>
        'Command: dnscmd[ServerName] /OfflineSign /ImportKey /bindkey <FileName> /flags <Flags>
        '/zone <FQDN> /sscert <StoreName>[/friendlyname <Certificate Friendly Name>] [/validfrom <YYYYMMDDhhmmss>]
        '[/validto <YYYYMMDDhhmmss>]
        myItem = InitializeMyCommandItem()
        ' Option items step SyntaxCounter by 2: key file 5, flags 7, zone 9, store 11, friendly
        ' name 13, valid-from 15 and valid-to 17. Help then takes 18.
        IndexCounter += 1 : SyntaxCounter += 2
        myItem.Index = IndexCounter
        myItem.DisplayName = "Bind key file"
        myItem.Switch = "/bindkey"
        myItem.InputControlType = InputControlTypeEnum.TextBox
        ' BrowseDialogType FileOpen gives this text box a file-open browse; it is the only item in
        ' this command that sets one.
        myItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        myItem.IsRequired = True
        myItem.AutoQuote = True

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
        myItem.DisplayName = "Zone name"
        myItem.Switch = "/zone"
        myItem.InputControlType = InputControlTypeEnum.TextBox
        myItem.IsRequired = True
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
        myItem.IsRequired = True
        myItem.AutoQuote = True
        ' The True, True call precedes the lone entry, which takes its slot from
        ' IncrementComboIndex(False, False). Its /friendlyname switch is what the next item's
        ' policy names.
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
        ' Linked to the store combo through its /sscert switch and /friendlyname entry. The item
        ' has no Switch of its own.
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
        ' The validity items are optional text boxes, and this code places no format on their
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


        ' Help is built with New rather than InitializeMyCommandItem, is flagged IsHelpItem, and
        ' is appended last.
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

        ' Nine items (indices 0 to 8) were added, so Count is 9.
        myCMDData.Count = IndexCounter + 1
        Return myCMDData
    End Function

End Module
