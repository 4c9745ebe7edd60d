''' <summary>
''' Builds the leaf parameter list for adding an IPv6 packet filter: ten value fields plus a help
''' entry, in the order their text is concatenated into the command. The collection is flagged as
''' the end of a branch and takes data from all items, not only the selected one. Each item gets its
''' own syntax position, one past the previous one, counted up from a base taken from the global
''' counter. Choice fields fill their lists through paired IncrementComboIndex and SetComboBoxData
''' calls, and the port and ICMP fields start disabled and carry dependency policies that name
''' protocol values from the proto= list.
''' </summary>
Module Routing_IPv6_Add_Filter

Function InitializeNetshRoutingIPv6AddFilterData() As MyCommandItemCollection

    InitializeNetshRoutingIPv6AddFilterData.ExtractDataOfSelectedItemOnly = False
    InitializeNetshRoutingIPv6AddFilterData.IsEndOfBranch = True
    ' A value of -1 matches no item, because item indices start at 0.
    InitializeNetshRoutingIPv6AddFilterData.CurrentlySelectedItemIndex = -1

    Dim Command As MyCommandItem
    Dim CH As Integer = -1

    ' For example, if the counter is 10 on entry, it becomes 11 and SP starts at 11. The twelve
    ' items then take positions 12 through 23. Only the local SP advances after this point; the
    ' global counter stays at 11.
    globalNextSyntaxPosition_ += 1
    Dim SP As Integer = globalNextSyntaxPosition_
    With InitializeNetshRoutingIPv6AddFilterData

        Command = InitializeMyCommandItem()
        ' CH is both the array slot and the item's Index. Each ReDim Preserve grows .Item by one
        ' slot and keeps the earlier entries.
        CH = CH + 1
        SP = SP + 1
        Command.Index = CH
        Command.DisplayName = "Interface Name"
        Command.Switch = "name="
        ' The name= item of the persistentroute collection uses the same group, 43, so both
        ' interface-name fields belong to one shared-values group.
        Command.SharedValuesGroupIndex = 43
        Command.InputControlType = InputControlTypeEnum.TextBox
        Command.BrowseDialogType = BrowseDialogTypeStruct.NicName
        Command.IsRequired = True
        Command.AutoQuote = True
        Command.ConcatenateTextValueToPrevText = True
        Command.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Command.SyntaxPosition = SP
        ReDim Preserve .Item(CH)
        .Item(CH) = Command

        Command = InitializeMyCommandItem
        CH = CH + 1
        SP = SP + 1
        Command.Index = CH
        Command.DisplayName = "Filter Type"
        Command.Switch = "filtertype="
        Command.InputControlType = InputControlTypeEnum.ComboBox
        Command.IsRequired = True
        ' Each combo list starts with a True, True call. Each entry then takes its index from its
        ' own False, False call, in the order the entries are added.
        Call IncrementComboIndex(True, True)
        ' Each call pairs a display label with the lowercase keyword written after the switch.
        Call SetComboBoxData(Command.ComboBoxItems, "Input", "input", IncrementComboIndex(False, False))
        Call SetComboBoxData(Command.ComboBoxItems, "Output", "output", IncrementComboIndex(False, False))
        Call SetComboBoxData(Command.ComboBoxItems, "Dial", "dial", IncrementComboIndex(False, False))

        Command.ConcatenateTextValueToPrevText = True
        Command.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Command.SyntaxPosition = SP
        ReDim Preserve .Item(CH)
        .Item(CH) = Command

        Command = InitializeMyCommandItem
        CH = CH + 1
        SP = SP + 1
        Command.Index = CH
        Command.DisplayName = "Source Address"
        Command.Switch = "srcaddr="
        Command.InputControlType = InputControlTypeEnum.TextBox
        Command.IsRequired = True
        Command.AutoQuote = True
        Command.ConcatenateTextValueToPrevText = True
        Command.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Command.SyntaxPosition = SP
        ReDim Preserve .Item(CH)
        .Item(CH) = Command

        Command = InitializeMyCommandItem
        CH = CH + 1
        SP = SP + 1
        Command.Index = CH
        Command.DisplayName = "Source Prefix Length"
        Command.Switch = "srcprefixlen="
        Command.InputControlType = InputControlTypeEnum.TextBox
        Command.IsRequired = True
        Command.AutoQuote = True
        Command.ConcatenateTextValueToPrevText = True
        Command.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Command.SyntaxPosition = SP
        ReDim Preserve .Item(CH)
        .Item(CH) = Command

        Command = InitializeMyCommandItem
        CH = CH + 1
        SP = SP + 1
        Command.Index = CH
        Command.DisplayName = "Destination Address"
        Command.Switch = "dstaddr="
        Command.InputControlType = InputControlTypeEnum.TextBox
        Command.IsRequired = True
        Command.AutoQuote = True
        Command.ConcatenateTextValueToPrevText = True
        Command.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Command.SyntaxPosition = SP
        ReDim Preserve .Item(CH)
        .Item(CH) = Command

        Command = InitializeMyCommandItem
        CH = CH + 1
        SP = SP + 1
        Command.Index = CH
        Command.DisplayName = "Destination Prefix Length"
        Command.Switch = "dstprefixlen="
        Command.InputControlType = InputControlTypeEnum.TextBox
        Command.IsRequired = True
        Command.AutoQuote = True
        Command.ConcatenateTextValueToPrevText = True
        Command.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Command.SyntaxPosition = SP
        ReDim Preserve .Item(CH)
        .Item(CH) = Command

        Command = InitializeMyCommandItem
        CH = CH + 1
        SP = SP + 1
        Command.Index = CH
        Command.DisplayName = "Protocol"
        Command.Switch = "proto="
        ' The values listed here (any, icmp, tcp, tcp-est and udp) are the ones that the later
        ' port and ICMP items name in their DependencyPolicies.
        Command.InputControlType = InputControlTypeEnum.TextAndComboBox
        Command.IsRequired = True
        Call IncrementComboIndex(True, True)
        Call SetComboBoxData(Command.ComboBoxItems, "Any", "any", IncrementComboIndex(False, False))
        Call SetComboBoxData(Command.ComboBoxItems, "ICMP", "icmp", IncrementComboIndex(False, False))
        Call SetComboBoxData(Command.ComboBoxItems, "TCP", "tcp", IncrementComboIndex(False, False))
        Call SetComboBoxData(Command.ComboBoxItems, "TCP-EST", "tcp-est", IncrementComboIndex(False, False))
        Call SetComboBoxData(Command.ComboBoxItems, "UDP", "udp", IncrementComboIndex(False, False))
        Command.ConcatenateTextValueToPrevText = True
        Command.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Command.SyntaxPosition = SP
        ReDim Preserve .Item(CH)
        .Item(CH) = Command

        Command = InitializeMyCommandItem
        CH = CH + 1
        SP = SP + 1
        Command.Index = CH
        Command.DisplayName = "Source Port"
        Command.Switch = "srcport="
        ' The policy names the proto values tcp, tcp-est and udp, separated by commas. The item
        ' starts disabled, and unlike the fields above, IsRequired is not set.
        Command.DependencyPolicies = "proto=tcp^13~0,proto=tcp-est^13~0,proto=udp^13~0"
        Command.IsDisabled = True
        Command.InputControlType = InputControlTypeEnum.TextAndComboBox
        Call IncrementComboIndex(True, True)
        ' Choosing Any writes 0 as the port value.
        Call SetComboBoxData(Command.ComboBoxItems, "Any", "0", IncrementComboIndex(False, False))
        Command.AutoQuote = True
        Command.ConcatenateTextValueToPrevText = True
        Command.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Command.SyntaxPosition = SP
        ReDim Preserve .Item(CH)
        .Item(CH) = Command

        Command = InitializeMyCommandItem
        CH = CH + 1
        SP = SP + 1
        Command.Index = CH
        Command.DisplayName = "Destination Port"
        Command.Switch = "dstport="
        ' This is the same policy as the source port, so both port fields are tied to the same
        ' three protocol values.
        Command.DependencyPolicies = "proto=tcp^13~0,proto=tcp-est^13~0,proto=udp^13~0"
        Command.IsDisabled = True
        Command.InputControlType = InputControlTypeEnum.TextAndComboBox
        Call IncrementComboIndex(True, True)
        Call SetComboBoxData(Command.ComboBoxItems, "Any", "0", IncrementComboIndex(False, False))
        Command.AutoQuote = True
        Command.ConcatenateTextValueToPrevText = True
        Command.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Command.SyntaxPosition = SP
        ReDim Preserve .Item(CH)
        .Item(CH) = Command

        Command = InitializeMyCommandItem
        CH = CH + 1
        SP = SP + 1
        Command.Index = CH
        Command.DisplayName = "ICMP Type"
        Command.Switch = "type="
        ' Only proto=icmp is named here, so the ICMP type and code are tied to the protocol choice
        ' in the same way the ports are tied to tcp, tcp-est and udp.
        Command.DependencyPolicies = "proto=icmp^13~0"
        Command.IsDisabled = True
        Command.InputControlType = InputControlTypeEnum.TextAndComboBox
        Call IncrementComboIndex(True, True)
        ' Choosing Any writes 255, for both the ICMP type field and the ICMP code field.
        Call SetComboBoxData(Command.ComboBoxItems, "Any", "255", IncrementComboIndex(False, False))
        Command.AutoQuote = True
        Command.ConcatenateTextValueToPrevText = True
        Command.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Command.SyntaxPosition = SP
        ReDim Preserve .Item(CH)
        .Item(CH) = Command

        Command = InitializeMyCommandItem
        CH = CH + 1
        SP = SP + 1
        Command.Index = CH
        Command.DisplayName = "ICMP Code"
        Command.Switch = "code="
        Command.DependencyPolicies = "proto=icmp^13~0"
        Command.IsDisabled = True
        Command.InputControlType = InputControlTypeEnum.TextAndComboBox
        Call IncrementComboIndex(True, True)
        Call SetComboBoxData(Command.ComboBoxItems, "Any", "255", IncrementComboIndex(False, False))
        Command.AutoQuote = True
        Command.ConcatenateTextValueToPrevText = True
        Command.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Command.SyntaxPosition = SP
        ReDim Preserve .Item(CH)
        .Item(CH) = Command

        ' The help item is created with New rather than through InitializeMyCommandItem, so only
        ' the fields set below are filled in on it. It is flagged IsHelpItem, runs on double-click
        ' and uses the help background colour instead of the group colour.
        Dim HelpItem As New MyCommandItem
        CH = CH + 1
        SP = SP + 1
        HelpItem.Index = CH
        HelpItem.DisplayName = "Help"
        HelpItem.Switch = "?"
        HelpItem.ExecuteOnDBLClick = True
        HelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        HelpItem.IsHelpItem = True
        HelpItem.SyntaxPosition = SP
        ReDim Preserve .Item(CH)
        .Item(CH) = HelpItem

        ' CH holds the last zero-based index, so Count is CH + 1. With eleven fields plus help,
        ' that is 12.
        .Count = CH + 1
    End With

End Function
End Module
