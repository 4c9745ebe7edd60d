Module Routing_IPv6_Add_PersistentRoute
' add persistentroute
'        [dest=]<IPv6 address> [prefixlength = ] <integer> [ name = ] <string>
'        [[nhop=]<IPv6 address>] [[protocol=]{static | nondod}]
'        [[metric=]<integer>]
' Adds a persistent static route to the routing table.

'   Parameters
'       [dest=]<IPv6 address>
'           Specifies the IPv6 address of the destination.
'       [prefixlength=]<integer>
'           Specifies the length of the IP address prefix in bits.
'       [name=]<string>
'           Specifies the name of the interface.
'       [[nhop=]<IPv6 address>]
'           Specifies the IPv6 address of the next hop.
'       [[proto=]{static | nondod}]
'           Specifies whether demand-dial connection is enabled for the interface.
'                Keyword                Definition
'                static                 Trigger Demand-Dial connection (default)
'                nondod                 Do not trigger Demand-Dial connection
'       [[metric=]<integer>]
'           Specifies the route metric associated with the route. A lower metric value sets a higher priority for the route. The default route metric is 256.
Function InitializeNetshRoutingIPv6AddPersistentRouteData() As MyCommandItemCollection

    ' Leaf list for "add persistentroute". All filled fields are extracted together in the order
    ' of their positions, which follows the syntax above.
    InitializeNetshRoutingIPv6AddPersistentRouteData.ExtractDataOfSelectedItemOnly = False
    InitializeNetshRoutingIPv6AddPersistentRouteData.IsEndOfBranch = True
    InitializeNetshRoutingIPv6AddPersistentRouteData.CurrentlySelectedItemIndex = -1

    Dim Command As MyCommandItem
    Dim CH As Integer = -1

    globalNextSyntaxPosition_ += 1
    Dim SP As Integer = globalNextSyntaxPosition_
    With InitializeNetshRoutingIPv6AddPersistentRouteData

        Command = InitializeMyCommandItem()
        CH = CH + 1
        SP = SP + 1
        Command.Index = CH
        Command.DisplayName = "Destination Address"
        Command.Switch = "dest="
        Command.InputControlType = InputControlTypeEnum.TextBox
        Command.IsRequired = True
        Command.AutoQuote = True
        Command.ConcatenateTextValueToPrevText = True
        Command.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Command.SyntaxPosition = SP
        ReDim Preserve .Item(CH)
        .Item(CH) = Command

        Command = InitializeMyCommandItem
        ' Inside this inner With, a leading dot refers to Command. The ReDim and .Item lines after
        ' End With refer to the collection again, so they must stay outside this block.
        With Command
        CH = CH + 1
        SP = SP + 1
            .Index = CH
            .DisplayName = "Prefix Length"
            .Switch = "prefixlength="
            .InputControlType = InputControlTypeEnum.TextBox
            .IsRequired = True
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = SP
         End With
        ReDim Preserve .Item(CH)
        .Item(CH) = Command

        Command = InitializeMyCommandItem()
        CH = CH + 1
        SP = SP + 1
        Command.Index = CH
        Command.DisplayName = "Interface Name"
        Command.Switch = "name="
        ' Uses the same group 43 as the Interface Name field of add filter.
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

        ' Next hop, protocol and metric are not marked required, matching the bracketed optional
        ' parameters in the syntax above.
        Command = InitializeMyCommandItem()
        CH = CH + 1
        SP = SP + 1
        Command.Index = CH
        Command.DisplayName = "Next Hop Address"
        Command.Switch = "nhop="
        Command.InputControlType = InputControlTypeEnum.TextBox
        Command.AutoQuote = True
        Command.ConcatenateTextValueToPrevText = True
        Command.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Command.SyntaxPosition = SP
        ReDim Preserve .Item(CH)
        .Item(CH) = Command

        Command = InitializeMyCommandItem()
        With Command
            CH = CH + 1
            SP = SP + 1
            .Index = CH
            .DisplayName = "Protocol"
            .Switch = "proto="
            .InputControlType = InputControlTypeEnum.ComboBox
            Call IncrementComboIndex(True, True)
            ' Only the keyword is sent. The long text is just the label shown for it.
            Call SetComboBoxData(.ComboBoxItems, "Trigger Demand-Dial connection (default)", "static", IncrementComboIndex(False, False))
            Call SetComboBoxData(.ComboBoxItems, "Do not trigger Demand-Dial connection", "nondod", IncrementComboIndex(False, False))
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = SP
        End With
        ReDim Preserve .Item(CH)
        .Item(CH) = Command

        Command = InitializeMyCommandItem()
        CH = CH + 1
        SP = SP + 1
        Command.Index = CH
        Command.DisplayName = "Route Metric"
        Command.Switch = "metric="
        Command.InputControlType = InputControlTypeEnum.TextBox
        Command.AutoQuote = True
        Command.ConcatenateTextValueToPrevText = True
        Command.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Command.SyntaxPosition = SP
        ReDim Preserve .Item(CH)
        .Item(CH) = Command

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

        ' Six fields plus help leave CH at 6, so Count is 7.
        .Count = CH + 1
    End With

End Function
End Module
