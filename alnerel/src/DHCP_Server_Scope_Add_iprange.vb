''' <summary>
''' Builds the leaf list for the IP range choice, the slot 1 child set up in DHCP_Server_Scope_Add,
''' under the same tree path. It sizes the list to seven entries and sets its flags and parent name.
''' It then registers the shared target server and scope inputs, required start and end addresses, a
''' client type combo box with three choices, an optional count input, and a help entry last. Its
''' combo box setup repeats the one in the reserved IP list, at a different slot and SyntaxPosition.
''' It runs second among the three initializers InitializeNetshDHCPServerScopeAddData calls.
''' </summary>
Module DHCP_Server_Scope_Add_iprange

    ''' <summary>
    ''' Writes into the slot 1 child of the shared path, so the caller must have sized that child
    ''' array first; it does not touch slots 0 or 2.
    ''' </summary>
    Public Function InitializeNetshDHCPServerScopeAddIPRangeData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        '############################
        'IP range

        'init collection
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Count = 7
        ' Upper bound 6 gives seven slots, 0 to 6, in step with the Count of 7 set just before.
        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(6)
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False '!!!target server are all the times included!!!
        ' Marked end of branch like the other two leaf lists; the three-way parent list is left
        ' without this flag.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.IsEndOfBranch = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        ' ParentName and list size set this list apart from the exclude range one, which has the
        ' same first four items at the same positions.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.ParentName = "Netsh DHCP Server Scope Add IPRange"

        'register items
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0) = New MyCommandItem With {.Index = 0, .DisplayName = "Target server", .InputControlType = InputControlTypeEnum.TextBox, .SharedValuesGroupIndex = 9, .AutoQuote = True, .PermanentBgColor = globalItemGroup_1_BackgroundColoR_, .SyntaxPosition = 4}
        ' Same SharedValuesGroupIndex values, 9 and 76, as the target server and scope in the
        ' other leaf lists.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1) = New MyCommandItem With {.Index = 1, .DisplayName = "Target scope", .SharedValuesGroupIndex = 76, .InputControlType = InputControlTypeEnum.TextBox, .IsRequired = True, .AutoQuote = True, .PermanentBgColor = globalItemGroup_1_BackgroundColoR_, .SyntaxPosition = 6}
        ' Start and end address sit at positions 9 and 10, right after the parent's iprange switch
        ' at 8, and both are required.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2) = New MyCommandItem With {.Index = 2, .DisplayName = "Start IP Address", .InputControlType = InputControlTypeEnum.TextBox, .IsRequired = True, .AutoQuote = True, .PermanentBgColor = globalItemGroup_1_BackgroundColoR_, .SyntaxPosition = 9}
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3) = New MyCommandItem With {.Index = 3, .DisplayName = "End IP Address", .InputControlType = InputControlTypeEnum.TextBox, .IsRequired = True, .AutoQuote = True, .PermanentBgColor = globalItemGroup_1_BackgroundColoR_, .SyntaxPosition = 10}
        ' This combo box is assigned before its choices below; a ReDim done first would be undone
        ' by this New, which replaces the whole slot.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4) = New MyCommandItem With {.Index = 4, .DisplayName = "Type Of Clients", .InputControlType = InputControlTypeEnum.ComboBox, .AutoQuote = True, .PermanentBgColor = globalItemGroup_1_BackgroundColoR_, .SyntaxPosition = 11}
        ' Upper bound 2 gives the three choice slots counted on the next line.
        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).ComboBoxItems.Item(2)
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).ComboBoxItems.Count = 3
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).ComboBoxItems.Item(0) = New MyComboBoxItemStruct With {.DisplayName = "DHCP", .Switch = "dhcp"}
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).ComboBoxItems.Item(1) = New MyComboBoxItemStruct With {.DisplayName = "BOOTP", .Switch = "bootp"}
        ' Third choice displays "DHCP and BOOTP" but supplies the Switch "both", the same three
        ' pairs as in the reserved IP list.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).ComboBoxItems.Item(2) = New MyComboBoxItemStruct With {.DisplayName = "DHCP and BOOTP", .Switch = "both"}
        ' Max BootP Clients follows the combo at position 12 and, like it, has no IsRequired flag.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5) = New MyCommandItem With {.Index = 5, .DisplayName = "Max BootP Clients", .InputControlType = InputControlTypeEnum.TextBox, .AutoQuote = True, .PermanentBgColor = globalItemGroup_1_BackgroundColoR_, .SyntaxPosition = 12}
        ' Help fills the last slot, index 6, with the highest position, 13; growing the list means
        ' raising the ReDim bound and Count together and moving this entry.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(6) = New MyCommandItem With {.Index = 6, .DisplayName = "Help", .Switch = "/?", .ExecuteOnDBLClick = True, .PermanentBgColor = globalHelpItemBackgroundColoR_, .IsHelpItem = True, .SyntaxPosition = 13}

    End Function

End Module
