''' <summary>
''' Builds the items for the DHCPv6 command that adds a class: target server, required name, comment
''' and data, an is-vendor combo box, an is-binary check box, a vendor enterprise number and help.
''' Unlike the scope builders there is no scope item, so the counted positions start right after the
''' server at 9. The is-vendor and is-binary items are added in one order but given swapped
''' positions, so their order in the array differs from their syntax order.
''' </summary>
Module DHCP_Server_V6_Add_Class

    Public Function InitializeNetshDHCPServerV6AddClassData() As MyCommandItemCollection

        'netsh DHCP [\\ServerIPAddress|ServerName] V6 add class <Name Comment Data [Binary [IsVendor=<0|1>]
        '[VendorEnterpriseNumber=<VendorEnterpriseNumber>]>]

        Dim command As MyCommandItem
        Dim itemindex As Integer = -1
        ' After the server advances the counter once, name, comment and data get positions 9, 10
        ' and 11.
        Dim syntaxpos As Integer = 7

        Dim AllItems As MyCommandItemCollection = New MyCommandItemCollection
        AllItems.ExtractDataOfSelectedItemOnly = False
        AllItems.IsEndOfBranch = True
        AllItems.CurrentlySelectedItemIndex = -1 'the index number of the currently selected cmd
        command = New MyCommandItem

        'target server
        command = InitializeMyCommandItem()
        ' The server keeps the same fixed position 4 and group 9 as in the scope builders, though
        ' here no item sits between it and position 9.
        itemindex += 1
        syntaxpos += 1
        command.Index = itemindex
        command.DisplayName = "target server"
        command.SharedValuesGroupIndex = 9
        command.InputControlType = InputControlTypeEnum.TextBox
        command.AutoQuote = True
        command.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        command.SyntaxPosition = 4
        ReDim Preserve AllItems.Item(itemindex)
        AllItems.Item(itemindex) = command

        'name
        command = InitializeMyCommandItem()
        itemindex += 1
        syntaxpos += 1
        command.Index = itemindex
        command.DisplayName = "name"
        command.InputControlType = InputControlTypeEnum.TextBox
        command.IsRequired = True
        command.AutoQuote = True
        command.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        command.SyntaxPosition = syntaxpos
        ReDim Preserve AllItems.Item(itemindex)
        AllItems.Item(itemindex) = command

        'Comment
        command = InitializeMyCommandItem()
        itemindex += 1
        syntaxpos += 1
        command.Index = itemindex
        command.DisplayName = "Comment"
        command.InputControlType = InputControlTypeEnum.TextBox
        ' Name, comment and data are the only items in this builder that set IsRequired.
        command.IsRequired = True
        command.AutoQuote = True
        command.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        command.SyntaxPosition = syntaxpos
        ReDim Preserve AllItems.Item(itemindex)
        AllItems.Item(itemindex) = command

        'Data
        command = InitializeMyCommandItem()
        itemindex += 1
        syntaxpos += 1
        command.Index = itemindex
        command.DisplayName = "data"
        command.InputControlType = InputControlTypeEnum.TextBox
        command.IsRequired = True
        command.AutoQuote = True
        command.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        command.SyntaxPosition = syntaxpos
        ReDim Preserve AllItems.Item(itemindex)
        AllItems.Item(itemindex) = command

        'is vendor
        command = InitializeMyCommandItem()
        itemindex += 1
        syntaxpos += 1
        command.Index = itemindex
        command.DisplayName = "Is vendor"
        command.InputControlType = InputControlTypeEnum.ComboBox
        command.AutoQuote = True
        'populate the combobox
        IncrementComboIndex(True, True)
        ' The user class entry is added first with value "0", then the vendor class entry with
        ' "1"; the first label marks "0" as the default.
        SetComboBoxData(command.ComboBoxItems, "Create the class as a user class (default)", "0", IncrementComboIndex(False, False))
        SetComboBoxData(command.ComboBoxItems, "Create the class as a vendor class", "1", IncrementComboIndex(False, False))
        command.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' Binary comes before IsVendor in the syntax above, so the two items swap positions.
        command.SyntaxPosition = syntaxpos + 1
        ReDim Preserve AllItems.Item(itemindex)
        AllItems.Item(itemindex) = command

        'is binary
        command = InitializeMyCommandItem()
        itemindex += 1
        syntaxpos += 1
        command.Index = itemindex
        command.DisplayName = "is binary"
        ' The check box carries the Switch "b" and, unlike the text and combo items, sets no
        ' AutoQuote.
        command.Switch = "b"
        command.InputControlType = InputControlTypeEnum.CheckBox
        command.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        command.SyntaxPosition = syntaxpos - 1
        ReDim Preserve AllItems.Item(itemindex)
        AllItems.Item(itemindex) = command

        'vendor enterprise number
        command = InitializeMyCommandItem()
        itemindex += 1
        syntaxpos += 1
        command.Index = itemindex
        command.DisplayName = "vendor enterprise number"
        command.InputControlType = InputControlTypeEnum.TextBox
        command.AutoQuote = True
        command.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' The counter rejoins the normal sequence here, giving vendor enterprise number position
        ' 14, so no two items share a position.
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
        ' Help ends at index 7 and position 15.
        cmdHelp.SyntaxPosition = syntaxpos
        ReDim Preserve AllItems.Item(itemindex)
        AllItems.Item(itemindex) = cmdHelp
        ' Count is 8, for indices 0 through 7.
        AllItems.Count = itemindex + 1

        Return AllItems
    End Function

End Module
