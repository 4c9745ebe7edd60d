''' <summary>
''' Builds the list of input items for the DHCP scope command that shows clients: a target server, a
''' required target scope, a detail level picked from a combo box, and a help entry. Each item in
''' turn takes the next index, grows the collection's array by one slot, and gets the syntax
''' position that orders it in the assembled command.
''' </summary>
Module DHCP_Server_V4_Scope_Show_Clients

    Public Function InitializeNetshDHCPServerV4ScopeShowClientsData() As MyCommandItemCollection

        'DHCP_Scope_Show_Clients [ServerIPAddress | Name] <ScopeIPAddress | Name> [detail=1|0]

        '- [ServerIPAddress/ServerName] - Specifies the IP address or the NetBIOS name of the DHCP server that you want to administer.

        Dim command As MyCommandItem
        Dim itemindex As Integer = -1
        ' syntaxpos advances once per item, even for items that then set a fixed position, so the
        ' first item to use it here, the detail level, gets 10 (7 plus three increments).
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
        ' The server sits at fixed position 4 and the scope at fixed position 7, ahead of every
        ' counted position, which starts at 10 in this builder.
        command.SyntaxPosition = 4
        ReDim Preserve AllItems.Item(itemindex)
        AllItems.Item(itemindex) = command

        'target scope-> Specifies the IP address or the name of the DHCP scope that you want to administer.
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

        ' <Optional Switch> [detail={1|0}]
        command = InitializeMyCommandItem()
        itemindex += 1
        syntaxpos += 1
        command.Index = itemindex
        command.DisplayName = "level of detail"
        command.InputControlType = InputControlTypeEnum.ComboBox
        command.AutoQuote = True
        'populate the combobox
        IncrementComboIndex(True, True)
        SetComboBoxData(command.ComboBoxItems, "Show all information", "1", IncrementComboIndex(False, False))
        SetComboBoxData(command.ComboBoxItems, "Show IP, subnet mask, unique ID, lease expiration, and client type", "0", IncrementComboIndex(False, False))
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
        ReDim Preserve AllItems.Item(itemindex)
        AllItems.Item(itemindex) = cmdHelp
        ' Count is set once, after the last item, from the final index: 3 here, giving 4 items.
        AllItems.Count = itemindex + 1

        Return AllItems
    End Function

End Module
