''' <summary>
''' Assembles the items for the scope command that shows option values: target server, required
''' target scope, optional user and vendor class names, and help. The class-name items carry their
''' literal prefixes in Switch and are the only items here flagged to concatenate their text value
''' to the previous text. One counter hands out the positions, so they rise in the order the items
''' are added: 4, 7, 10, 11, 12.
''' </summary>
Module DHCP_Server_V4_Scope_Show_OptionValue

    Public Function InitializeNetshDHCPServerV4ScopeShowOptionValueData() As MyCommandItemCollection

        'netsh dhcp server [\\ServerIPAddress|ServerName] scope <ScopeIPAddress> show optionvalue [<OptionID>] [user=<UserClassName>] [vendor=<VendorClassName>]

        Dim command As MyCommandItem
        Dim itemindex As Integer = -1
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
        command.SyntaxPosition = 4
        ReDim Preserve AllItems.Item(itemindex)
        AllItems.Item(itemindex) = command

        'target scope
        command = InitializeMyCommandItem()
        itemindex += 1
        syntaxpos += 1
        command.Index = itemindex
        command.DisplayName = "target scope"
        ' Group 77 is set on the scope item in every builder here that has a scope, just as group
        ' 9 is set on each server item.
        command.SharedValuesGroupIndex = 77
        command.InputControlType = InputControlTypeEnum.TextBox
        command.IsRequired = True
        command.AutoQuote = True
        command.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        command.SyntaxPosition = 7
        ReDim Preserve AllItems.Item(itemindex)
        AllItems.Item(itemindex) = command

        '-name
        command = InitializeMyCommandItem()
        itemindex += 1
        syntaxpos += 1
        command.Index = itemindex
        command.DisplayName = "user class name"
        ' The user class item takes index 2 and position 10; the vendor class item after it gets
        ' index 3 and position 11.
        command.Switch = "user="
        command.InputControlType = InputControlTypeEnum.TextBox
        command.AutoQuote = True
        command.ConcatenateTextValueToPrevText = True
        command.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        command.SyntaxPosition = syntaxpos
        ReDim Preserve AllItems.Item(itemindex)
        AllItems.Item(itemindex) = command

        '-vendorclassname>
        command = InitializeMyCommandItem()
        itemindex += 1
        syntaxpos += 1
        command.Index = itemindex
        command.DisplayName = "vendor class name"
        command.Switch = "vendor="
        command.InputControlType = InputControlTypeEnum.TextBox
        command.AutoQuote = True
        ' Both class items set the same three things, AutoQuote, ConcatenateTextValueToPrevText
        ' and a Switch prefix, and differ only in display name and prefix.
        command.ConcatenateTextValueToPrevText = True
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
        ' With five items added, the final index is 4 and Count is 5.
        AllItems.Count = itemindex + 1

        Return AllItems
    End Function

End Module
