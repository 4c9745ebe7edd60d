''' <summary>
''' Builds the items for the scope command that shows option values for one reservation: target
''' server, required target scope, a required reserved IP, optional user and vendor class names, and
''' help. It follows the option value builder step for step but inserts the reserved IP before the
''' class names, which shifts each later index and position up by one.
''' </summary>
Module DHCP_Server_V4_Scope_Show_ReservedOptionValue

    Public Function InitializeNetshDHCPServerV4ScopeShowReservedOptionValueData() As MyCommandItemCollection

        'netsh dhcp server [\\ServerIPAddress|ServerName] scope <ScopeIPAddress> show reservedoptionvalue <ReservedIPAddress> [user=<UserClassName>] [vendor=<VendorClassName>]

        Dim command As MyCommandItem
        ' itemindex and syntaxpos move together, one step per item; only their starting values
        ' differ, -1 and 7.
        Dim itemindex As Integer = -1
        Dim syntaxpos As Integer = 7

        Dim AllItems As MyCommandItemCollection = New MyCommandItemCollection
        AllItems.ExtractDataOfSelectedItemOnly = False
        AllItems.IsEndOfBranch = True
        ' No item starts selected; -1 lies outside the index range 0 to 5 that this builder fills.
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
        ' Here the reserved IP is required, matching the angle brackets in the syntax comment,
        ' whereas the DNS configuration builder leaves it optional.
        command.IsRequired = True
        command.AutoQuote = True
        command.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' The counter has advanced three times by now, so the reserved IP gets position 10, right
        ' after the scope's fixed 7.
        command.SyntaxPosition = syntaxpos
        ReDim Preserve AllItems.Item(itemindex)
        AllItems.Item(itemindex) = command

        '-name
        command = InitializeMyCommandItem()
        itemindex += 1
        syntaxpos += 1
        command.Index = itemindex
        command.DisplayName = "user class name"
        command.Switch = "user="
        command.InputControlType = InputControlTypeEnum.TextBox
        command.AutoQuote = True
        ' The user class gets index 3 and position 11, then the vendor class gets index 4 and
        ' position 12; both carry the concatenate flag.
        command.ConcatenateTextValueToPrevText = True
        command.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        command.SyntaxPosition = syntaxpos
        ReDim Preserve AllItems.Item(itemindex)
        AllItems.Item(itemindex) = command

        '-vendorclassname>
        command = InitializeMyCommandItem()
        itemindex += 1
        syntaxpos += 1
        command.Index = itemindex
        command.DisplayName = "vendor class name"
        command.Switch = "vendor="
        command.InputControlType = InputControlTypeEnum.TextBox
        command.AutoQuote = True
        command.ConcatenateTextValueToPrevText = True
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
        ' Help comes last at position 13, one past the vendor class.
        cmdHelp.SyntaxPosition = syntaxpos
        ReDim Preserve AllItems.Item(itemindex)
        AllItems.Item(itemindex) = cmdHelp
        ' Count is 6, covering indices 0 through 5, the same size the array was last grown to.
        AllItems.Count = itemindex + 1

        Return AllItems
    End Function

End Module
