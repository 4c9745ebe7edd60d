''' <summary>
''' Assembles the input items for the DHCP scope command that shows the dynamic DNS configuration:
''' target server, required target scope, an optional reserved IP text box, and help. Items are
''' appended one at a time to a growing array, and the collection's Count is set only after the last
''' one.
''' </summary>
Module DHCP_Server_V4_Scope_Show_DNSConfig

    Public Function InitializeNetshDHCPServerV4ScopeShowDNSConfigData() As MyCommandItemCollection

        'DHCP_Scope_Show_DNSConfig [ServerIPAddress | Name] <ScopeIPAddress | Name> [reservedip=<ReservedIPAddress>]
        '- [reservedip=<ReservedIPAddress>] - Specifies the reserved IP address of the client being queried for Dynamic DNS configuration
        Dim command As MyCommandItem
        Dim itemindex As Integer = -1
        Dim syntaxpos As Integer = 7

        Dim AllItems As MyCommandItemCollection = New MyCommandItemCollection
        AllItems.ExtractDataOfSelectedItemOnly = False
        AllItems.IsEndOfBranch = True
        AllItems.CurrentlySelectedItemIndex = -1 'the index number of the currently selected cmd
        command = New MyCommandItem

        'target server
        command = InitializeMyCommandItem()
        itemindex += 1
        syntaxpos += 1
        command.Index = itemindex
        command.DisplayName = "target server"
        command.SharedValuesGroupIndex = 9
        command.InputControlType = InputControlTypeEnum.TextBox
        command.AutoQuote = True
        command.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' Fixed position 4 overrides the counter, which still advances, so later items stay
        ' numbered after the scope.
        command.SyntaxPosition = 4
        ReDim Preserve AllItems.Item(itemindex)
        AllItems.Item(itemindex) = command

        'target scope
        command = InitializeMyCommandItem()
        itemindex += 1
        syntaxpos += 1
        command.Index = itemindex
        command.DisplayName = "target scope"
        command.SharedValuesGroupIndex = 77
        command.InputControlType = InputControlTypeEnum.TextBox
        command.IsRequired = True
        command.AutoQuote = True
        command.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        command.SyntaxPosition = 7
        ReDim Preserve AllItems.Item(itemindex)
        AllItems.Item(itemindex) = command

        'reserved IP
        command = InitializeMyCommandItem()
        itemindex += 1
        syntaxpos += 1
        command.Index = itemindex
        command.DisplayName = "reserved IP"
        command.InputControlType = InputControlTypeEnum.TextBox
        ' IsRequired is set False explicitly here, matching the brackets around reservedip in the
        ' syntax comment; the counter gives this item position 10.
        command.IsRequired = False
        command.AutoQuote = True
        command.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        command.SyntaxPosition = syntaxpos
        ReDim Preserve AllItems.Item(itemindex)
        AllItems.Item(itemindex) = command

        'HELP
        Dim cmdHelp As MyCommandItem = New MyCommandItem
        itemindex += 1
        syntaxpos += 1
        cmdHelp.Index = itemindex
        cmdHelp.DisplayName = "Help"
        cmdHelp.Switch = "?"
        cmdHelp.ExecuteOnDBLClick = True
        cmdHelp.PermanentBgColor = globalHelpItemBackgroundColoR_
        cmdHelp.IsHelpItem = True
        cmdHelp.SyntaxPosition = syntaxpos
        ' ReDim Preserve keeps the three earlier items while making room for the fourth at index
        ' 3.
        ReDim Preserve AllItems.Item(itemindex)
        AllItems.Item(itemindex) = cmdHelp
        ' Count becomes 4, one past the help item's index.
        AllItems.Count = itemindex + 1

        Return AllItems
    End Function

End Module
