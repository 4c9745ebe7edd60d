''' <summary>
''' Builds the end-of-branch form for a DHCPv6 server: one required, auto-quoted text field sent as
''' "server=", followed by Help. It reserves a base position by bumping globalNextSyntaxPosition_
''' and then numbers its own items past that base locally, without writing them back. Both the add
''' and the delete dhcpserver entries use this form.
''' </summary>
Module Routing_IPv6_DHCPRelayV6_Add_DHCPServer
    Public Function InitializeNetshRoutingIPv6DHCPRelayV6AddDHCPServerData() As MyCommandItemCollection
        Dim cia As New MyCommandItemCollection()
        cia.ExtractDataOfSelectedItemOnly = False
        cia.IsEndOfBranch = True
        cia.CurrentlySelectedItemIndex = -1
        Dim ncoia As New MyCommandItem()
        Dim coia As Integer = -1
        globalNextSyntaxPosition_ += 1
        Dim syntpos As Integer = globalNextSyntaxPosition_
        ncoia = InitializeMyCommandItem() ' create a newcommanditem
        ' The position is raised before use, so items sit one past the base. With the global
        ' raised to 6, the address is at 7 and Help at 8.
        coia = coia + 1 : syntpos += 1
        ncoia.Index = coia
        ncoia.DisplayName = "Server IPv6 Address"
        ncoia.Switch = "server="
        ncoia.InputControlType = InputControlTypeEnum.TextBox
        ncoia.IsRequired = True
        ncoia.AutoQuote = True
        ncoia.ConcatenateTextValueToPrevText = True
        ncoia.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ncoia.SyntaxPosition = syntpos
        ReDim Preserve cia.Item(coia)
        cia.Item(coia) = ncoia
        '//////////////////////////////////////////////////////////////////////////////
        Dim idxitem_help As New MyCommandItem()
        ' Help is made with New rather than InitializeMyCommandItem and takes the next position
        ' after the field.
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
        ' Count is 2: the address field and Help.
        cia.Count = coia + 1
        Return cia
    End Function
End Module
