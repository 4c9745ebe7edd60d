''' <summary>
''' Builds the item list for the IP validation command: the shared server-switch entry at index 0, a
''' required context combo, zone name and IP address text boxes, and a help entry last. Items are
''' appended one at a time. Each takes its array index and a syntax position from two running
''' counters. Count is set from the final index so callers see the whole list.
''' </summary>
Module DNSCMD_IPValidate
    Public Function InitializeDNSCMDIPValidateData() As MyCommandItemCollection
        Dim myCMDData As New MyCommandItemCollection
        myCMDData.ExtractDataOfSelectedItemOnly = False
        myCMDData.IsEndOfBranch = True
        myCMDData.CurrentlySelectedItemIndex = -1
        Dim myItem As New MyCommandItem
        Dim IndexCounter As Int32 = -1
        ' Starts at 3 and is bumped before each appended item, so the context combo lands at 4,
        ' zone name at 6, the IP list at 8 and help at 9. The shared entry at index 0 does not
        ' advance it.
        Dim SyntaxCounter As Int32 = 3

        '[/Zone <ZoneName>] [/DnsServers | /Forwarders | /RootHints | /ZoneMasters | ServerName]

        IndexCounter += 1
        ' ReDim Preserve grows the array by one slot while keeping earlier entries; a plain ReDim
        ' would drop them.
        ReDim Preserve myCMDData.Item(IndexCounter)
        myCMDData.Item(IndexCounter) = _DNSCMD_Server_shared_switch.InitializeDNSCMDServerSharedSwitchData()

        myItem = InitializeMyCommandItem()
        IndexCounter += 1 : SyntaxCounter += 1
        myItem.Index = IndexCounter
        myItem.DisplayName = "context"
        myItem.IsRequired = True
        myItem.InputControlType = InputControlTypeEnum.ComboBox

        ' Count has to match the array size: ReDim Item(3) creates indices 0 through 3, which is
        ' four slots, one per choice.
        myItem.ComboBoxItems.Count = 4
        ReDim myItem.ComboBoxItems.Item(3)
        myItem.ComboBoxItems.Item(0).DisplayName = "Test that IPs are DNS servers"
        myItem.ComboBoxItems.Item(0).Switch = "/dnsservers"
        myItem.ComboBoxItems.Item(1).DisplayName = "Test IPs to use as forwarders"
        myItem.ComboBoxItems.Item(1).Switch = "/forwarders"
        myItem.ComboBoxItems.Item(2).DisplayName = "Test IPs to use as root hints"
        myItem.ComboBoxItems.Item(2).Switch = "/roothints"
        myItem.ComboBoxItems.Item(3).DisplayName = "Test IPs to use as master servers for the zone named <ZoneName>"
        myItem.ComboBoxItems.Item(3).Switch = "/zonemasters"

        ' This item sets no Switch of its own; the switches live on its four combo entries.
        myItem.ForceTextValueColorToSwitchColor = True
        myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myItem.SyntaxPosition = SyntaxCounter
        ReDim Preserve myCMDData.Item(IndexCounter)
        myCMDData.Item(IndexCounter) = myItem

        myItem = InitializeMyCommandItem()
        IndexCounter += 1 : SyntaxCounter += 2
        myItem.Index = IndexCounter
        myItem.DisplayName = "Zone name"
        myItem.InputControlType = InputControlTypeEnum.TextBox
        myItem.AutoQuote = True
        myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myItem.SyntaxPosition = SyntaxCounter
        ReDim Preserve myCMDData.Item(IndexCounter)
        myCMDData.Item(IndexCounter) = myItem

        myItem = InitializeMyCommandItem()
        IndexCounter += 1 : SyntaxCounter += 2
        myItem.Index = IndexCounter
        myItem.DisplayName = "IP address(es)"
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

        ' Five items were added (indices 0 to 4), so IndexCounter ends at 4 and Count is 5.
        myCMDData.Count = IndexCounter + 1
        Return myCMDData
    End Function
End Module
