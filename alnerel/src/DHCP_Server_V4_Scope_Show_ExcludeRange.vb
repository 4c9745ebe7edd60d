''' <summary>
''' Builds the smallest item set among these scope commands, for showing exclusion ranges: only the
''' target server, the required target scope and help. The same index and position counters run as
''' in the other builders, so help lands at index 2 and position 10.
''' </summary>
Module DHCP_Server_V4_Scope_Show_ExcludeRange

    Public Function InitializeNetshDHCPServerV4ScopeShowExcludeRangeData() As MyCommandItemCollection

        'DHCP_Scope_Show_ExcludeRange [ServerIPAddress | Name] <ScopeIPAddress | Name>
        Dim command As MyCommandItem
        Dim itemindex As Integer = -1
        ' Starting at 7, the counter reaches 10 by the help item, after the server and scope have
        ' each advanced it once without using it.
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
        command.SharedValuesGroupIndex = 77
        command.InputControlType = InputControlTypeEnum.TextBox
        ' The scope is the only item here marked required; the server item sets no IsRequired
        ' value of its own.
        command.IsRequired = True
        command.AutoQuote = True
        command.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        command.SyntaxPosition = 7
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
        ' Help takes its own background colour, distinct from the item group colour used by the
        ' server and scope.
        cmdHelp.PermanentBgColor = globalHelpItemBackgroundColoR_
        cmdHelp.IsHelpItem = True
        cmdHelp.SyntaxPosition = syntaxpos
        ReDim Preserve AllItems.Item(itemindex)
        AllItems.Item(itemindex) = cmdHelp
        ' Count is 3, matching the three slots the array has grown to.
        AllItems.Count = itemindex + 1

        Return AllItems
    End Function

End Module
