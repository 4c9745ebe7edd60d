''' <summary>
''' Builds the end-of-branch form for global DHCPv6 relay settings: one required drop-down sent as
''' "loglevel=", followed by Help. Like the other forms, it bumps globalNextSyntaxPosition_ once for
''' a base and numbers its two items past that base locally.
''' </summary>
Module Routing_IPv6_DHCPRelayV6_Set_Global
    Public Function InitializeNetshRoutingIPv6DHCPRelayV6SetGlobalData() As MyCommandItemCollection
        Dim cia As New MyCommandItemCollection()
        cia.ExtractDataOfSelectedItemOnly = False
        cia.IsEndOfBranch = True
        cia.CurrentlySelectedItemIndex = -1
        Dim ncoia As New MyCommandItem()
        Dim coia As Integer = -1
        globalNextSyntaxPosition_ += 1
        Dim syntpos As Integer = globalNextSyntaxPosition_
        ncoia = InitializeMyCommandItem() ' create a newcommanditem
        coia = coia + 1 : syntpos += 1
        ncoia.Index = coia
        ncoia.DisplayName = "Logging level"
        ncoia.Switch = "loglevel="
        ncoia.InputControlType = InputControlTypeEnum.ComboBox
        ncoia.IsRequired = True
        ' IncrementComboIndex is called with True arguments before the entries. Each later call
        ' with False supplies the next entry's index, so the order of the four lines below sets
        ' the order of the choices.
        IncrementComboIndex(True, True)
        ' Each entry pairs the text shown in the list with the value placed after "loglevel=":
        ' here none, error, warn or info.
        SetComboBoxData(ncoia.ComboBoxItems, "No events should be logged", "none", IncrementComboIndex(False, False))
        SetComboBoxData(ncoia.ComboBoxItems, "Only errors should be logged", "error", IncrementComboIndex(False, False))
        SetComboBoxData(ncoia.ComboBoxItems, "Only warnings should be logged", "warn", IncrementComboIndex(False, False))
        SetComboBoxData(ncoia.ComboBoxItems, "All events should be logged", "info", IncrementComboIndex(False, False))
        ncoia.ConcatenateTextValueToPrevText = True
        ncoia.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' With the global raised to 6, the drop-down sits at 7 and Help at 8.
        ncoia.SyntaxPosition = syntpos
        ReDim Preserve cia.Item(coia)
        cia.Item(coia) = ncoia
        '//////////////////////////////////////////////////////////////////////////////
        Dim idxitem_help As New MyCommandItem()
        coia = coia + 1 : syntpos += 1
        idxitem_help.Index = coia
        idxitem_help.DisplayName = "Help"
        idxitem_help.Switch = "?"
        idxitem_help.ExecuteOnDBLClick = True
        idxitem_help.PermanentBgColor = globalHelpItemBackgroundColoR_
        idxitem_help.IsHelpItem = True
        idxitem_help.SyntaxPosition = syntpos
        ReDim Preserve cia.Item(coia)
        cia.Item(coia) = idxitem_help
        ' Count is 2: the drop-down and Help.
        cia.Count = coia + 1
        Return cia
    End Function
End Module
