Module Netsh_Interface_IP_Set_DNSServer
    ''' <summary>
    ''' Builds the options for netsh interface ip set dns: interface, source, server address,
    ''' registration, validate and help. They get Index 0 to 5 and SyntaxPosition 6 to 11.
    ''' </summary>
    Public Function InitializeNetshInterfaceIPSetDNSServerData() As MyCommandItemCollection
        Dim tempCommandObj As MyCommandItemCollection

        ''========Executable Command Structure====================
        'netsh interface ip set dns [name=]<string> source=dhcp|static [address=]none|<IPv4 address> [[register=]none|primary|both [validate=]yes|no]

        ''========Parameters Description===========================
        'source=dhcp|static
        'Specifies the use of either a Dynamic Host Configuration Protocol (DHCP) server, available on the network, or a DNS server on the computer, to automatically assign DNS server addresses.
        '[name=]<String>
        'Specifies the name of the interface.
        '[address=]none|<IPv4 address>
        'Specifies the IP address of the DNS server, or none to clear the list of DNS servers.
        'register=none|primary|both
        'Specifies the DNS dynamic registration behavior:
        'none. Disable dynamic DNS registration for the connection.
        'primary. Dynamically register this address with a DNS server under the primary DNS suffix only.
        'both. Dynamically register this address with a DNS server under both the primary DNS suffix and connection-specific suffixes.
        'validate=yes|no
        'Specifies whether the zone in the DNS server must be validated. If validate=yes, then the zone is validated.
        tempCommandObj.ExtractDataOfSelectedItemOnly = False
        tempCommandObj.IsEndOfBranch = True
        tempCommandObj.CurrentlySelectedItemIndex = -1

        '--------------------
        Dim tempCommandItem As MyCommandItem
        ' Both counters are incremented before use, so the first item gets Index 0 and
        ' SyntaxPosition 6.
        Dim itemIndex As Integer = -1
        Dim syntaxPosition As Integer = 5
        '--------------------
        itemIndex = itemIndex + 1
        syntaxPosition = syntaxPosition + 1
        ReDim Preserve tempCommandObj.Item(itemIndex)
        tempCommandObj.Item(itemIndex) = InitializeNesthInterfaceNameSharedSwitchData()
        tempCommandObj.Item(itemIndex).Index = itemIndex
        tempCommandObj.Item(itemIndex).SyntaxPosition = syntaxPosition

        '--------------------
        tempCommandItem = InitializeMyCommandItem()

        itemIndex = itemIndex + 1
        syntaxPosition = syntaxPosition + 1
        tempCommandItem.Index = itemIndex
        tempCommandItem.DisplayName = "Source"
        tempCommandItem.Switch = "source="
        tempCommandItem.InputControlType = InputControlTypeEnum.ComboBox
        ' In this command Source is marked required, unlike the Source item in the set address
        ' builder.
        tempCommandItem.IsRequired = True
        ReDim tempCommandItem.ComboBoxItems.Item(1)
        tempCommandItem.ComboBoxItems.Count = 2
        IncrementComboIndex(True, True)
        tempCommandItem.ComboBoxItems.Item(IncrementComboIndex()).DisplayName = "DHCP"
        tempCommandItem.ComboBoxItems.Item(IncrementComboIndex()).Switch = "dhcp"
        tempCommandItem.ComboBoxItems.Item(IncrementComboIndex()).DisplayName = "Static"
        ' The "source=" switch and this "static" value are referenced by the Server Address
        ' dependency string below, so renaming either means editing that string.
        tempCommandItem.ComboBoxItems.Item(IncrementComboIndex()).Switch = "static"
        tempCommandItem.ConcatenateTextValueToPrevText = True
        tempCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        tempCommandItem.SyntaxPosition = syntaxPosition
        ReDim Preserve tempCommandObj.Item(itemIndex)
        tempCommandObj.Item(itemIndex) = tempCommandItem

        '--------------------
        tempCommandItem = InitializeMyCommandItem()

        itemIndex = itemIndex + 1
        syntaxPosition = syntaxPosition + 1
        tempCommandItem.DisplayName = "Server Address"
        tempCommandItem.Switch = "addr="
        ' The text before ^ names the Source item's switch and its static value.
        tempCommandItem.DependencyPolicies = "source=static^13~24"
        tempCommandItem.Index = itemIndex
        tempCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' This item has a single "none" choice, so ReDim Item(0) must stay in step with Count = 1.
        ReDim tempCommandItem.ComboBoxItems.Item(0)
        tempCommandItem.ComboBoxItems.Count = 1
        IncrementComboIndex(True, True)
        tempCommandItem.ComboBoxItems.Item(IncrementComboIndex()).DisplayName = "Clear the list of DNS servers"
        tempCommandItem.ComboBoxItems.Item(IncrementComboIndex()).Switch = "none"
        tempCommandItem.ConcatenateTextValueToPrevText = True
        tempCommandItem.AutoQuote = True
        tempCommandItem.SyntaxPosition = syntaxPosition
        tempCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        ReDim Preserve tempCommandObj.Item(itemIndex)
        tempCommandObj.Item(itemIndex) = tempCommandItem

        '--------------------
        tempCommandItem = InitializeMyCommandItem()

        itemIndex = itemIndex + 1
        syntaxPosition = syntaxPosition + 1
        tempCommandItem.Index = itemIndex
        tempCommandItem.DisplayName = "DNS Dynamic Registration"
        tempCommandItem.Switch = "register="
        tempCommandItem.InputControlType = InputControlTypeEnum.ComboBox
        ' Three choices need three slots: ReDim Item(2) gives slots 0 to 2, which matches Count =
        ' 3 and the three pairs below.
        ReDim tempCommandItem.ComboBoxItems.Item(2)
        tempCommandItem.ComboBoxItems.Count = 3
        IncrementComboIndex(True, True)
        tempCommandItem.ComboBoxItems.Item(IncrementComboIndex()).DisplayName = "Disable Dynamic DNS registration."
        tempCommandItem.ComboBoxItems.Item(IncrementComboIndex()).Switch = "none"
        tempCommandItem.ComboBoxItems.Item(IncrementComboIndex()).DisplayName = "Register under the primary DNS suffix only"
        tempCommandItem.ComboBoxItems.Item(IncrementComboIndex()).Switch = "primary"
        tempCommandItem.ComboBoxItems.Item(IncrementComboIndex()).DisplayName = "Register under both primary and connection-specific suffixes."
        tempCommandItem.ComboBoxItems.Item(IncrementComboIndex()).Switch = "both"
        tempCommandItem.ConcatenateTextValueToPrevText = True
        tempCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        tempCommandItem.SyntaxPosition = syntaxPosition
        ReDim Preserve tempCommandObj.Item(itemIndex)
        tempCommandObj.Item(itemIndex) = tempCommandItem

        '--------------------
        tempCommandItem = InitializeMyCommandItem()

        itemIndex = itemIndex + 1
        syntaxPosition = syntaxPosition + 1
        tempCommandItem.Index = itemIndex
        tempCommandItem.DisplayName = "Validate"
        tempCommandItem.Switch = "validate="
        tempCommandItem.InputControlType = InputControlTypeEnum.ComboBox
        tempCommandItem.AutoQuote = True
        ' The choices come from yesNoCombO_, so no ReDim, Count or IncrementComboIndex calls are
        ' made for this item.
        tempCommandItem.ComboBoxItems = yesNoCombO_
        tempCommandItem.ConcatenateTextValueToPrevText = True
        tempCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        tempCommandItem.SyntaxPosition = syntaxPosition
        ReDim Preserve tempCommandObj.Item(itemIndex)
        tempCommandObj.Item(itemIndex) = tempCommandItem

        '============SAME ITEM GROUP End=========================
        '--------------------
        Dim helpCommandItem As New MyCommandItem
        itemIndex = itemIndex + 1
        syntaxPosition = syntaxPosition + 1
        helpCommandItem.Index = itemIndex
        helpCommandItem.DisplayName = "Help"
        helpCommandItem.Switch = "/?"
        helpCommandItem.ExecuteOnDBLClick = True
        helpCommandItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        helpCommandItem.IsHelpItem = True
        helpCommandItem.SyntaxPosition = syntaxPosition
        ReDim Preserve tempCommandObj.Item(itemIndex)
        tempCommandObj.Item(itemIndex) = helpCommandItem

        ' Count is 5 + 1 = 6, including the help item.
        tempCommandObj.Count = itemIndex + 1

        InitializeNetshInterfaceIPSetDNSServerData = tempCommandObj
    End Function
End Module
