''' <summary>
''' Builds and returns a new parameter list for adding an IPv6 neighbor, with six entries:
''' interface, neighbor IPv6 address, link-layer address, sub-interface LUID, store and help.
''' Entries are added one at a time. For each, currentIndeX and displaysyntax_position go up by one,
''' ReDim Preserve grows the array by one slot, and the entry is stored in that new slot. Indices 0
''' to 5 line up with syntax positions 7 to 12, and Count is set from the final index at the end.
''' </summary>
Module IPv6_Add_Neighbors
    Public Function InitializeNetshInterfaceIPv6AddNeighborsData() As alnerel.MyCommandItemCollection

        Dim IPv6_Add_Neighbors As alnerel.MyCommandItemCollection
        IPv6_Add_Neighbors = New alnerel.MyCommandItemCollection

        ' False here, unlike the 6to4 menu, which sets it True. IsEndOfBranch is True, as in the
        ' potential-router list.
        IPv6_Add_Neighbors.ExtractDataOfSelectedItemOnly = False
        IPv6_Add_Neighbors.IsEndOfBranch = True
        IPv6_Add_Neighbors.CurrentlySelectedItemIndex = -1

        Dim COMMAND_ As alnerel.MyCommandItem
        COMMAND_ = New alnerel.MyCommandItem

        ' Both counters are increased before each entry, so starting at -1 and 6 gives the first
        ' entry index 0 and position 7. After six entries they end at index 5 and position 12.
        Dim currentIndeX As Int32 = -1
        Dim displaysyntax_position As Int32 = 6

        '0.
        currentIndeX += 1
        displaysyntax_position += 1
        ReDim Preserve IPv6_Add_Neighbors.Item(currentIndeX)
        ' The interface entry comes from the shared helper, and then its Index, SyntaxPosition and
        ' Switch are overwritten to fit this list.
        IPv6_Add_Neighbors.Item(currentIndeX) = InitializeNesthInterfaceNameSharedSwitchData()
        IPv6_Add_Neighbors.Item(currentIndeX).Index = currentIndeX
        IPv6_Add_Neighbors.Item(currentIndeX).SyntaxPosition = displaysyntax_position
        IPv6_Add_Neighbors.Item(currentIndeX).Switch = "interface="
        '///////////////////////////////////////////////////////////////////

        '1. 
        COMMAND_ = InitializeMyCommandItem()
        currentIndeX += 1
        displaysyntax_position += 1
        COMMAND_.Index = currentIndeX
        COMMAND_.DisplayName = "IPv6 Address Of Neighbor"
        COMMAND_.Switch = "address="
        COMMAND_.InputControlType = InputControlTypeEnum.TextBox
        ' The neighbor's IPv6 address and its link-layer address are marked required, while
        ' sub-interface and store are not.
        COMMAND_.IsRequired = True
        COMMAND_.ConcatenateTextValueToPrevText = True
        COMMAND_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        COMMAND_.SyntaxPosition = displaysyntax_position
        ReDim Preserve IPv6_Add_Neighbors.Item(currentIndeX)
        IPv6_Add_Neighbors.Item(currentIndeX) = COMMAND_

        '2. 
        COMMAND_ = InitializeMyCommandItem()
        currentIndeX += 1
        displaysyntax_position += 1
        COMMAND_.Index = currentIndeX
        COMMAND_.DisplayName = "Link Layer Address Of Neighbor"
        COMMAND_.Switch = "neighbor="
        COMMAND_.InputControlType = InputControlTypeEnum.TextBox
        COMMAND_.IsRequired = True
        COMMAND_.ConcatenateTextValueToPrevText = True
        COMMAND_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        COMMAND_.SyntaxPosition = displaysyntax_position
        ReDim Preserve IPv6_Add_Neighbors.Item(currentIndeX)
        IPv6_Add_Neighbors.Item(currentIndeX) = COMMAND_

        '3.
        COMMAND_ = InitializeMyCommandItem()
        currentIndeX += 1
        displaysyntax_position += 1
        COMMAND_.Index = currentIndeX
        COMMAND_.DisplayName = "LUID of Sub-interface"
        COMMAND_.Switch = "subinterface="
        COMMAND_.InputControlType = InputControlTypeEnum.TextBox
        COMMAND_.ConcatenateTextValueToPrevText = True
        COMMAND_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        COMMAND_.SyntaxPosition = displaysyntax_position
        ReDim Preserve IPv6_Add_Neighbors.Item(currentIndeX)
        IPv6_Add_Neighbors.Item(currentIndeX) = COMMAND_

        '4.
        COMMAND_ = InitializeMyCommandItem()
        currentIndeX += 1
        displaysyntax_position += 1
        COMMAND_.Index = currentIndeX
        COMMAND_.DisplayName = "Store"
        COMMAND_.Switch = "store="
        COMMAND_.InputControlType = InputControlTypeEnum.ComboBox
        ' Upper bound 1 gives the two combo slots that Count = 2 declares.
        COMMAND_.ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
        COMMAND_.ComboBoxItems.Count = 2
        IncrementComboIndex(True)
        COMMAND_.ComboBoxItems.Item(IncrementComboIndex).DisplayName = "Address will disappear after next boot"
        COMMAND_.ComboBoxItems.Item(IncrementComboIndex).Switch = "active"
        COMMAND_.ComboBoxItems.Item(IncrementComboIndex).DisplayName = "Address will be persistent (Default)"
        COMMAND_.ComboBoxItems.Item(IncrementComboIndex).Switch = "persistent"
        COMMAND_.ConcatenateTextValueToPrevText = True
        COMMAND_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        COMMAND_.SyntaxPosition = displaysyntax_position
        ReDim Preserve IPv6_Add_Neighbors.Item(currentIndeX)
        IPv6_Add_Neighbors.Item(currentIndeX) = COMMAND_

        '5. help 
        Dim _Help As alnerel.MyCommandItem
        ' Help is created with New rather than InitializeMyCommandItem, and is marked IsHelpItem
        ' with the help background colour. As the last entry it gets index 5 and position 12.
        _Help = New alnerel.MyCommandItem
        currentIndeX += 1
        displaysyntax_position += 1
        _Help.Index = currentIndeX
        _Help.DisplayName = "Help"
        _Help.Switch = "?"
        _Help.ExecuteOnDBLClick = True
        _Help.PermanentBgColor = globalHelpItemBackgroundColoR_
        _Help.IsHelpItem = True
        _Help.SyntaxPosition = displaysyntax_position
        ReDim Preserve IPv6_Add_Neighbors.Item(currentIndeX)
        IPv6_Add_Neighbors.Item(currentIndeX) = _Help

        ' Count is the last index plus one: 5 + 1 = 6 entries.
        IPv6_Add_Neighbors.Count = currentIndeX + 1
        Return IPv6_Add_Neighbors
    End Function
End Module
