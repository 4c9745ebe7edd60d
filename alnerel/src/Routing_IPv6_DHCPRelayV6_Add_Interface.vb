''' <summary>
''' Builds the end-of-branch form that names an interface: a required, auto-quoted text field sent
''' as "name=" with a NIC-name browse dialog, followed by Help. Positions come from one bump of
''' globalNextSyntaxPosition_ plus local increments, as in the other forms. The add, delete and show
''' interface entries all point at this builder, so a change here changes all three.
''' </summary>
Module Routing_IPv6_DHCPRelayV6_Add_Interface
    Public Function InitializeNetshRoutingIPv6DHCPRelayV6AddInterfaceData() As MyCommandItemCollection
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
        ' The set-interface form gives its name field the same group index, 43.
        ncoia.SharedValuesGroupIndex = 43
        ncoia.InputControlType = InputControlTypeEnum.TextBox
        ncoia.BrowseDialogType = BrowseDialogTypeStruct.NicName
        ncoia.IsRequired = True
        ncoia.AutoQuote = True
        ' ConcatenateTextValueToPrevText is set on the field but not on the Help item.
        ncoia.ConcatenateTextValueToPrevText = True
        ncoia.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ncoia.SyntaxPosition = syntpos
        ReDim Preserve cia.Item(coia)
        cia.Item(coia) = ncoia
        '//////////////////////////////////////////////////////////////////////////////
        Dim idxitem_help As New MyCommandItem()
        ' With the global raised to 6, the name field sits at 7 and Help at 8.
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
        ' Count is 2: the name field and Help.
        cia.Count = coia + 1
        Return cia
    End Function
End Module
