''' <summary>
''' Builds the leaf list for the reserved IP choice, the slot 2 child set up in
''' DHCP_Server_Scope_Add, under the same tree path. After sizing the list and setting its flags and
''' parent name, it registers the shared target server and scope inputs, four more text inputs, a
''' client type combo box with three choices, and a help entry last. The combo box item has to be
''' assigned before its ComboBoxItems array is sized and filled, since assigning a new item replaces
''' the whole slot. It is the last initializer InitializeNetshDHCPServerScopeAddData calls.
''' </summary>
Module DHCP_Server_Scope_Add_ReservedIP

    ''' <summary>
    ''' Writes into NetCommandsVirtualListviewTrEE_ at the caller's parentIndeX_, so that entry and
    ''' the path through slots 2, 2, 7 and 0 must already exist, with the child array there sized to
    ''' reach index 2.
    ''' </summary>
    Public Function InitializeNetshDHCPServerScopeAddReservedIPData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        '############################
        'Reserved IP

        'init collection
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.Count = 8
        ' Upper bound 7 gives eight slots, 0 to 7, matching the Count of 8 set above and leaving
        ' room for the help entry at index 7.
        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7)
        ' False here, as in the other two leaf lists, against True on the three-way parent list.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.IsEndOfBranch = True
        ' -1 is outside 0 to 7, so no entry starts as the selected index.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.ParentName = "Netsh DHCP Server Scope Add ReservedIP"

        'register items
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0) = New MyCommandItem With {.Index = 0, .DisplayName = "Target server", .InputControlType = InputControlTypeEnum.TextBox, .SharedValuesGroupIndex = 9, .AutoQuote = True, .PermanentBgColor = globalItemGroup_1_BackgroundColoR_, .SyntaxPosition = 4}
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1) = New MyCommandItem With {.Index = 1, .DisplayName = "Target scope", .SharedValuesGroupIndex = 76, .InputControlType = InputControlTypeEnum.TextBox, .IsRequired = True, .AutoQuote = True, .PermanentBgColor = globalItemGroup_1_BackgroundColoR_, .SyntaxPosition = 6}
        ' The address to reserve and the MAC address, at positions 9 and 10, are required; the two
        ' text inputs after them are not.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2) = New MyCommandItem With {.Index = 2, .DisplayName = "Reserved IP", .InputControlType = InputControlTypeEnum.TextBox, .IsRequired = True, .AutoQuote = True, .PermanentBgColor = globalItemGroup_1_BackgroundColoR_, .SyntaxPosition = 9}
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.Item(3) = New MyCommandItem With {.Index = 3, .DisplayName = "MAC Address", .InputControlType = InputControlTypeEnum.TextBox, .IsRequired = True, .AutoQuote = True, .PermanentBgColor = globalItemGroup_1_BackgroundColoR_, .SyntaxPosition = 10}
        ' Client name and comment carry no IsRequired flag, so together with the client type combo
        ' they form the optional inputs of this list, at positions 11 to 13.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.Item(4) = New MyCommandItem With {.Index = 4, .DisplayName = "Client Name", .InputControlType = InputControlTypeEnum.TextBox, .AutoQuote = True, .PermanentBgColor = globalItemGroup_1_BackgroundColoR_, .SyntaxPosition = 11}
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5) = New MyCommandItem With {.Index = 5, .DisplayName = "Client Comment", .InputControlType = InputControlTypeEnum.TextBox, .AutoQuote = True, .PermanentBgColor = globalItemGroup_1_BackgroundColoR_, .SyntaxPosition = 12}
        ' Only this item in the list uses the ComboBox control type; its choices are attached
        ' right after, so this New must come first or it would replace the filled ComboBoxItems
        ' array.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6) = New MyCommandItem With {.Index = 6, .DisplayName = "Type Of Clients", .InputControlType = InputControlTypeEnum.ComboBox, .AutoQuote = True, .PermanentBgColor = globalItemGroup_1_BackgroundColoR_, .SyntaxPosition = 13}
        ' Upper bound 2 gives three choice slots, matching the Count of 3 on the next line.
        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).ComboBoxItems.Item(2)
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).ComboBoxItems.Count = 3
        ' Each choice pairs a DisplayName with its Switch text; the third shows "DHCP and BOOTP"
        ' but its switch is "both".
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).ComboBoxItems.Item(0) = New MyComboBoxItemStruct With {.DisplayName = "DHCP", .Switch = "dhcp"}
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).ComboBoxItems.Item(1) = New MyComboBoxItemStruct With {.DisplayName = "BOOTP", .Switch = "bootp"}
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).ComboBoxItems.Item(2) = New MyComboBoxItemStruct With {.DisplayName = "DHCP and BOOTP", .Switch = "both"}
        ' Help comes last at index 7 and position 14, one above the combo at 13, filling the final
        ' slot that the ReDim above created.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7) = New MyCommandItem With {.Index = 7, .DisplayName = "Help", .Switch = "/?", .ExecuteOnDBLClick = True, .PermanentBgColor = globalHelpItemBackgroundColoR_, .IsHelpItem = True, .SyntaxPosition = 14}

    End Function

End Module
