''' <summary>
''' Builds the end-of-branch form for per-interface DHCPv6 relay settings: a required interface
''' name, a required relay mode, optional hop and seconds limits, then Help. Positions come from one
''' bump of globalNextSyntaxPosition_ and then rise by one per item, so the five items sit at base+1
''' through base+5 in the order they are built. Each field is made fresh by InitializeMyCommandItem
''' and copied into a slot one larger than the last.
''' </summary>
Module Routing_IPv6_DHCPRelayV6_Set_Interface
    Public Function InitializeNetshRoutingIPv6DHCPRelayV6SetInterfaceData() As MyCommandItemCollection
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
        ncoia.DisplayName = "Interface Name"
        ncoia.Switch = "name="
        ' This uses group index 43, like the name field in the add-interface form.
        ncoia.SharedValuesGroupIndex = 43
        ncoia.InputControlType = InputControlTypeEnum.TextBox
        ncoia.BrowseDialogType = BrowseDialogTypeStruct.NicName
        ncoia.IsRequired = True
        ncoia.AutoQuote = True
        ncoia.ConcatenateTextValueToPrevText = True
        ncoia.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ncoia.SyntaxPosition = syntpos
        ReDim Preserve cia.Item(coia)
        cia.Item(coia) = ncoia
        '//////////////////////////////////////////////////////////////////////////////
        ncoia = InitializeMyCommandItem() ' create a newcommanditem
        ' With the global raised to 6, name is at 7, relay mode at 8, hops at 9, seconds at 10 and
        ' Help at 11. Inserting a field shifts every later one.
        coia = coia + 1 : syntpos += 1
        ncoia.Index = coia
        ncoia.DisplayName = "Relay Mode"
        ncoia.Switch = "relaymode="
        ncoia.InputControlType = InputControlTypeEnum.ComboBox
        ncoia.IsRequired = True
        ' The choices come from the shared enableDisableCombo_ list rather than from entries built
        ' here.
        ncoia.ComboBoxItems = enableDisableCombo_
        ncoia.ConcatenateTextValueToPrevText = True
        ncoia.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ncoia.SyntaxPosition = syntpos
        ReDim Preserve cia.Item(coia)
        cia.Item(coia) = ncoia
        '//////////////////////////////////////////////////////////////////////////////
        ncoia = InitializeMyCommandItem() ' create a newcommanditem
        coia = coia + 1 : syntpos += 1
        ncoia.Index = coia
        ncoia.DisplayName = "Maximum Number Of Hops"
        ncoia.Switch = "maxhop="
        ' This field is neither required nor auto-quoted, unlike the name field, so it may be left
        ' empty.
        ncoia.InputControlType = InputControlTypeEnum.TextBox
        ncoia.ConcatenateTextValueToPrevText = True
        ncoia.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ncoia.SyntaxPosition = syntpos
        ReDim Preserve cia.Item(coia)
        cia.Item(coia) = ncoia
        '//////////////////////////////////////////////////////////////////////////////
        ncoia = InitializeMyCommandItem() ' create a newcommanditem
        coia = coia + 1 : syntpos += 1
        ncoia.Index = coia
        ncoia.DisplayName = "Minimum Seconds From Boot Time"
        ncoia.Switch = "minsecs="
        ' It gets the same optional, unquoted text handling as the hop limit.
        ncoia.InputControlType = InputControlTypeEnum.TextBox
        ncoia.ConcatenateTextValueToPrevText = True
        ncoia.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ncoia.SyntaxPosition = syntpos
        ReDim Preserve cia.Item(coia)
        cia.Item(coia) = ncoia
        '//////////////////////////////////////////////////////////////////////////////
        Dim idxitem_help As New MyCommandItem()
        ' Help is built with New rather than InitializeMyCommandItem and takes the last position.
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
        ' Count is 5: four fields and Help.
        cia.Count = coia + 1
        Return cia
    End Function
End Module
