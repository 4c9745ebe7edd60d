''' <summary>
''' Builds the list of input items for the "netsh interface ip delete route" command. The items are,
''' in order, a prefix text box, the shared interface item, a next-hop text box, a store combo box
''' and a help entry. Each item is appended by growing the Item array with ReDim Preserve. Its Index
''' and SyntaxPosition come from two counters that step together, so the syntax order follows the
''' order of the blocks below. The filled collection is returned with Count equal to the number of
''' items.
''' </summary>
Module Netsh_Interface_IP_Delete_Route
    ''' <summary>
    ''' Each call fills a new collection, and the help entry is always the last item in it.
    ''' </summary>
    Public Function InitializeNetshInterfaceIPDeleteRouteData() As MyCommandItemCollection
        Dim tempCommandObj As MyCommandItemCollection

        ''========Executable Command Structure====================
        'netsh interface ip delete route [prefix=]<IPv4 address range> [[interface=]<string>|[nexthop=]<IPv4 address>]

        ''========Parameters Description===========================
        '    [prefix=]<IPv4 address range>
        'Specifies the IP address prefix, such as 192.168.0.0/16.
        '    interface=<String>
        'Specifies the index or the name of the interface for this route.
        '    [nexthop=]<IPv4 address>
        'Specifies the IP address of the next router to which packets are forwarded.
        tempCommandObj.ExtractDataOfSelectedItemOnly = False
        tempCommandObj.IsEndOfBranch = True
        ' No item is selected at the start, because item indexes begin at 0 and -1 matches none of
        ' them.
        tempCommandObj.CurrentlySelectedItemIndex = -1

        '--------------------
        Dim tempCommandItem As MyCommandItem
        ' Both counters are raised before each item is filled, so the first item gets Index 0 and
        ' SyntaxPosition 6. Here prefix, interface, next hop, store and help end up at Index 0 to
        ' 4 and SyntaxPosition 6 to 10.
        Dim itemIndex As Integer = -1
        Dim syntaxPosition As Integer = 5
        '--------------------
        tempCommandItem = InitializeMyCommandItem()

        itemIndex = itemIndex + 1
        syntaxPosition = syntaxPosition + 1
        tempCommandItem.Index = itemIndex
        tempCommandItem.DisplayName = "Prefix"
        tempCommandItem.Switch = "prefix="
        tempCommandItem.InputControlType = InputControlTypeEnum.TextBox
        tempCommandItem.IsRequired = True
        tempCommandItem.ConcatenateTextValueToPrevText = True
        tempCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        tempCommandItem.SyntaxPosition = syntaxPosition
        ' ReDim Preserve enlarges the array to itemIndex + 1 slots and keeps the items already
        ' stored. Without Preserve, the earlier entries would be lost.
        ReDim Preserve tempCommandObj.Item(itemIndex)
        tempCommandObj.Item(itemIndex) = tempCommandItem

        '--------------------
        itemIndex = itemIndex + 1
        syntaxPosition = syntaxPosition + 1
        ReDim Preserve tempCommandObj.Item(itemIndex)
        ' The interface item comes prebuilt from the shared initializer. Its Index and
        ' SyntaxPosition are then overwritten so that it fits this command's numbering.
        tempCommandObj.Item(itemIndex) = InitializeNesthInterfaceNameSharedSwitchData()
        tempCommandObj.Item(itemIndex).Index = itemIndex
        tempCommandObj.Item(itemIndex).SyntaxPosition = syntaxPosition
        ' This builder replaces the shared item's switch with "interface=". The other builders in
        ' this document keep the switch the shared item already has.
        tempCommandObj.Item(itemIndex).Switch = "interface="

        '--------------------
        tempCommandItem = InitializeMyCommandItem()

        itemIndex = itemIndex + 1
        syntaxPosition = syntaxPosition + 1
        tempCommandItem.Index = itemIndex
        tempCommandItem.DisplayName = "Next Hop"
        tempCommandItem.Switch = "nexthop="
        tempCommandItem.InputControlType = InputControlTypeEnum.TextBox
        ' IsRequired is not set for Next Hop, unlike Prefix, which matches the optional nexthop in
        ' the syntax above.
        tempCommandItem.ConcatenateTextValueToPrevText = True
        tempCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        tempCommandItem.SyntaxPosition = syntaxPosition
        ReDim Preserve tempCommandObj.Item(itemIndex)
        tempCommandObj.Item(itemIndex) = tempCommandItem

        '--------------------
        tempCommandItem = InitializeMyCommandItem()

        itemIndex = itemIndex + 1
        syntaxPosition = syntaxPosition + 1
        tempCommandItem.Index = itemIndex
        tempCommandItem.DisplayName = "Store"
        tempCommandItem.Switch = "store="
        tempCommandItem.InputControlType = InputControlTypeEnum.ComboBox
        ' ReDim with upper bound 1 gives two combo entries, and Count is set to match. The
        ' IncrementComboIndex calls after the (True, True) call choose the entry for each
        ' DisplayName and Switch. Adding an option means changing the bound, the Count and these
        ' call pairs together.
        ReDim tempCommandItem.ComboBoxItems.Item(1)
        tempCommandItem.ComboBoxItems.Count = 2
        IncrementComboIndex(True, True)
        tempCommandItem.ComboBoxItems.Item(IncrementComboIndex()).DisplayName = "Address will disappear on next boot"
        tempCommandItem.ComboBoxItems.Item(IncrementComboIndex()).Switch = "active"
        tempCommandItem.ComboBoxItems.Item(IncrementComboIndex()).DisplayName = "Address will be persistent (Default)"
        tempCommandItem.ComboBoxItems.Item(IncrementComboIndex()).Switch = "persistent"
        tempCommandItem.ConcatenateTextValueToPrevText = True
        tempCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        tempCommandItem.SyntaxPosition = syntaxPosition
        ReDim Preserve tempCommandObj.Item(itemIndex)
        tempCommandObj.Item(itemIndex) = tempCommandItem

        '============SAME ITEM GROUP End=========================
        '--------------------
        Dim helpCommandItem As New MyCommandItem
        ' The help item takes the next counter values, so it sits after every parameter item
        ' (Index 4, SyntaxPosition 10 here).
        itemIndex = itemIndex + 1
        syntaxPosition = syntaxPosition + 1
        helpCommandItem.Index = itemIndex
        helpCommandItem.DisplayName = "Help"
        helpCommandItem.Switch = "/?"
        helpCommandItem.ExecuteOnDBLClick = True
        helpCommandItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        helpCommandItem.IsHelpItem = True
        helpCommandItem.SyntaxPosition = syntaxPosition
        ReDim Preserve tempCommandObj.Item(itemIndex)
        tempCommandObj.Item(itemIndex) = helpCommandItem

        ' itemIndex holds the last zero-based slot, so Count is one more than it: 4 + 1 = 5 items.
        tempCommandObj.Count = itemIndex + 1

        InitializeNetshInterfaceIPDeleteRouteData = tempCommandObj
    End Function
End Module
