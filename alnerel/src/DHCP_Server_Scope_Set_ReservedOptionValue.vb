''' <summary>
''' Builds the field list for the scope set reserved option value command in slot 3 of the parent
''' path whose slots 0 to 2 the Comment, Name and OptionValue modules fill. It follows the
''' OptionValue layout but inserts a required Reserved IP field at Index 2. Every later field
''' therefore moves one Index and one SyntaxPosition higher, and the leaf needs nine slots. The
''' header flags, the data-type combo box and the group 1 and group 2 colors match the OptionValue
''' module.
''' </summary>
Module DHCP_Server_Scope_Set_ReservedOptionValue
    ''' <summary>
    ''' parentIndeX_ chooses the top-level entry, and 2, 2, 7, 4, 3 is the fixed path below it.
    ''' </summary>
    Public Function InitializeNetshDHCPServerScopeSetReservedOptionValueData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        ' Nine is one more than OptionValue's eight because of the Reserved IP field, and it
        ' matches ReDim Item(8), which gives slots 0 to 8.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Count = 9
        ' This ReDim discards previous items, so the leaf is rebuilt in full on each call.
        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(8)
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.IsEndOfBranch = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        ' ParentName uses the same "Netsh DHCP Server Scope Set" prefix as the three sibling
        ' leaves.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.ParentName = "Netsh DHCP Server Scope Set ReservedOptionValue"
        Dim cmditm As MyCommandItem = Nothing
        cmditm = New MyCommandItem()
        cmditm.Index = 0
        cmditm.DisplayName = "Target server"
        cmditm.InputControlType = InputControlTypeEnum.TextBox
        ' The group index matches the target server field set in the other three modules.
        cmditm.SharedValuesGroupIndex = NetcommandsShareValuesGroupNo.SVG_TARGET_SERVER
        cmditm.AutoQuote = True
        cmditm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' Position 4 is the lowest here, and the input fields then go 6, 9, 10, 11, 12, 13 and 14.
        cmditm.SyntaxPosition = 4
        'add it
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0) = cmditm
        cmditm = New MyCommandItem() With {.Index = 1, .DisplayName = "Target scope", .SharedValuesGroupIndex = NetcommandsShareValuesGroupNo.SVG_TARGET_SCOPE, .InputControlType = InputControlTypeEnum.TextBox,
             .IsRequired = True, .AutoQuote = True, .PermanentBgColor = globalItemGroup_1_BackgroundColoR_, .SyntaxPosition = 6}
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(1) = cmditm
        ' Reserved IP is the field OptionValue lacks. Taking Index 2 and SyntaxPosition 9 pushes
        ' Option Code from 2 and 9 there to 3 and 10 here.
        cmditm = New MyCommandItem() With {.Index = 2, .DisplayName = "Reserved IP", .InputControlType = InputControlTypeEnum.TextBox,
             .IsRequired = True, .AutoQuote = True, .PermanentBgColor = globalItemGroup_1_BackgroundColoR_, .SyntaxPosition = 9}
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(2) = cmditm
        ' Option Code is required, auto-quoted free text, as in OptionValue.
        cmditm = New MyCommandItem() With {.Index = 3, .DisplayName = "Option Code", .InputControlType = InputControlTypeEnum.TextBox,
             .IsRequired = True, .AutoQuote = True, .PermanentBgColor = globalItemGroup_1_BackgroundColoR_, .SyntaxPosition = 10}
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(3) = cmditm
        ' The ComboBox field has no AutoQuote, and its color and position are assigned after the
        ' choice list is built.
        cmditm = New MyCommandItem() With {.Index = 4, .DisplayName = "Option Data Type", .InputControlType = InputControlTypeEnum.ComboBox,
            .IsRequired = True}
        ' Upper bound 4 gives five data-type choices, and the Count of 5 on the next line must
        ' match.
        ReDim cmditm.ComboBoxItems.Item(4)
        cmditm.ComboBoxItems.Count = 5
        ' DisplayName and Switch hold the same text for all five choices, so what the user sees
        ' equals what is stored as the switch.
        cmditm.ComboBoxItems.Item(0).DisplayName = "BYTE"
        cmditm.ComboBoxItems.Item(0).Switch = "BYTE"

        cmditm.ComboBoxItems.Item(1).DisplayName = "WORD"
        cmditm.ComboBoxItems.Item(1).Switch = "WORD"

        cmditm.ComboBoxItems.Item(2).DisplayName = "DWORD"
        cmditm.ComboBoxItems.Item(2).Switch = "DWORD"

        cmditm.ComboBoxItems.Item(3).DisplayName = "STRING"
        cmditm.ComboBoxItems.Item(3).Switch = "STRING"
        cmditm.ComboBoxItems.Item(4).DisplayName = "IPADDRESS"
        cmditm.ComboBoxItems.Item(4).Switch = "IPADDRESS"

        cmditm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' Position 11 is OptionValue's 10 plus one for the inserted Reserved IP field.
        cmditm.SyntaxPosition = 11
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(4) = cmditm
        ' From here on the group 2 color applies. The user class field pairs Switch "user=" with
        ' ConcatenateTextValueToPrevText and is optional.
        cmditm = New MyCommandItem() With {.Index = 5, .DisplayName = "User Class Name", .Switch = "user=", .InputControlType = InputControlTypeEnum.TextBox,
             .ConcatenateTextValueToPrevText = True, .AutoQuote = True, .SyntaxPosition = 12, .PermanentBgColor = globalItemGroup_2_BackgroundColoR_}
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(5) = cmditm
        ' The vendor class field repeats the user class flags with Switch "vendor=" at Index 6 and
        ' position 13.
        cmditm = New MyCommandItem() With {.Index = 6, .DisplayName = "Vendor Class Name", .Switch = "vendor=", .InputControlType = InputControlTypeEnum.TextBox,
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_, .ConcatenateTextValueToPrevText = True,
             .AutoQuote = True, .SyntaxPosition = 13}
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(6) = cmditm
        ' This field corresponds to Option Value in OptionValue: Index 6 and position 13 there
        ' become 7 and 14 here. It stays required and auto-quoted.
        cmditm = New MyCommandItem() With {.Index = 7, .DisplayName = "Reserved Option Value", .InputControlType = InputControlTypeEnum.TextBox,
             .AutoQuote = True, .IsRequired = True, .SyntaxPosition = 14,
             .PermanentBgColor = globalItemGroup_2_BackgroundColoR_}
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(7) = cmditm
        'help
        cmditm = New MyCommandItem() With {.Index = 8, .DisplayName = "Help", .Switch = "/?", .ExecuteOnDBLClick = True, .IsHelpItem = True, .PermanentBgColor = globalHelpItemBackgroundColoR_, .SyntaxPosition = 15}
        ' Help occupies the final slot, 8, with position 15, one past OptionValue's help item.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(8) = cmditm
    End Function
End Module
