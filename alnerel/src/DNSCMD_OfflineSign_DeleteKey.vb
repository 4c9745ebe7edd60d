''' <summary>
''' Builds the item list for the offline-sign key deletion command: the shared server-switch entry
''' at index 0, a required certificate combo, a friendly-name text box tied to that combo, subject,
''' issuer and serial text boxes, and help. Each item takes its array index from IndexCounter and
''' its syntax position from SyntaxCounter. The array grows by one slot per item with ReDim
''' Preserve, and Count is set to the final index plus one before returning.
''' </summary>
Module DNSCMD_OfflineSign_DeleteKey
    Public Function InitializeDNSCMDOfflineSignDeleteKeyData() As MyCommandItemCollection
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

        'Command: dnscmd[ServerName] /OfflineSign /DeleteKey /cert <StoreName> [/sscert <StoreName>]

        myItem = InitializeMyCommandItem()
        ' The step of 2 puts the certificate combo at syntax position 5. Every later item steps by
        ' 1, giving positions 6 through 10 down to help.
        IndexCounter += 1 : SyntaxCounter += 2
        myItem.Index = IndexCounter
        myItem.DisplayName = "certificate"
        myItem.Switch = "/cert"
        myItem.InputControlType = InputControlTypeEnum.ComboBox
        myItem.IsRequired = True
        myItem.AutoQuote = True
        ' The True, True call comes before any entry is added. Each SetComboBoxData call then
        ' takes its slot from an IncrementComboIndex(False, False) call, so entries are placed in
        ' the order these calls run.
        IncrementComboIndex(True, True)
        SetComboBoxData(myItem.ComboBoxItems, "Use friendly name", "/friendlyname", IncrementComboIndex(False, False))
        myItem.ForceTextValueColorToSwitchColor = True

        myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myItem.SyntaxPosition = SyntaxCounter
        ReDim Preserve myCMDData.Item(IndexCounter)
        myCMDData.Item(IndexCounter) = myItem

        myItem = InitializeMyCommandItem()
        IndexCounter += 1 : SyntaxCounter += 1
        myItem.Index = IndexCounter
        myItem.DisplayName = "certificate friendly name"
        ' The policy string names the /cert switch and the /friendlyname combo switch of the
        ' previous item, linking this text box to that choice. The item has no Switch of its own.
        myItem.DependencyPolicies = "/cert /friendlyname^14~24"
        myItem.InputControlType = InputControlTypeEnum.TextBox
        myItem.AutoQuote = True

        myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myItem.SyntaxPosition = SyntaxCounter
        ReDim Preserve myCMDData.Item(IndexCounter)
        myCMDData.Item(IndexCounter) = myItem

        myItem = InitializeMyCommandItem()
        IndexCounter += 1 : SyntaxCounter += 1
        myItem.Index = IndexCounter
        ' Subject, issuer and serial are text boxes, and none of them sets IsRequired.
        myItem.DisplayName = "subject"
        myItem.Switch = "/subject"
        myItem.InputControlType = InputControlTypeEnum.TextBox
        myItem.AutoQuote = True
        myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myItem.SyntaxPosition = SyntaxCounter
        ReDim Preserve myCMDData.Item(IndexCounter)
        myCMDData.Item(IndexCounter) = myItem

        myItem = InitializeMyCommandItem()
        IndexCounter += 1 : SyntaxCounter += 1
        myItem.Index = IndexCounter
        myItem.DisplayName = "issuer"
        myItem.Switch = "/issuer"
        myItem.InputControlType = InputControlTypeEnum.TextBox
        myItem.AutoQuote = True

        myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myItem.SyntaxPosition = SyntaxCounter
        ReDim Preserve myCMDData.Item(IndexCounter)
        myCMDData.Item(IndexCounter) = myItem

        myItem = InitializeMyCommandItem()
        IndexCounter += 1 : SyntaxCounter += 1
        myItem.Index = IndexCounter
        myItem.DisplayName = "serial number"
        myItem.Switch = "/serial"
        myItem.InputControlType = InputControlTypeEnum.TextBox
        myItem.AutoQuote = True

        myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myItem.SyntaxPosition = SyntaxCounter
        ReDim Preserve myCMDData.Item(IndexCounter)
        myCMDData.Item(IndexCounter) = myItem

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

        ' Seven items (indices 0 to 6) were added, so Count is 7.
        myCMDData.Count = IndexCounter + 1
        Return myCMDData
    End Function

End Module
