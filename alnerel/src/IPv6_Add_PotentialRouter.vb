''' <summary>
''' Builds and returns a new parameter list for adding a potential IPv6 router, with three entries:
''' interface, IPv6 address and help. It uses the same append steps as the neighbor list: both
''' counters go up by one, ReDim Preserve grows the array by one slot, and the new entry fills that
''' last slot. Starting from -1 and 6, the entries get indices 0 to 2 and syntax positions 7 to 9.
''' </summary>
Module IPv6_Add_PotentialRouter
    Public Function InitializeNetshInterfaceIPv6AddPotentialRouterData() As alnerel.MyCommandItemCollection

        Dim IPv6_Add_PotentialRouter As alnerel.MyCommandItemCollection
        IPv6_Add_PotentialRouter = New alnerel.MyCommandItemCollection

        IPv6_Add_PotentialRouter.ExtractDataOfSelectedItemOnly = False
        IPv6_Add_PotentialRouter.IsEndOfBranch = True
        IPv6_Add_PotentialRouter.CurrentlySelectedItemIndex = -1

        Dim COMMAND_ As alnerel.MyCommandItem
        COMMAND_ = New alnerel.MyCommandItem

        Dim currentIndeX As Int32 = -1
        Dim displaysyntax_position As Int32 = 6

        '0.
        currentIndeX += 1
        displaysyntax_position += 1
        ReDim Preserve IPv6_Add_PotentialRouter.Item(currentIndeX)
        ' The interface entry comes from the shared helper, and then its Index, SyntaxPosition and
        ' Switch are overwritten for this list.
        IPv6_Add_PotentialRouter.Item(currentIndeX) = InitializeNesthInterfaceNameSharedSwitchData()
        IPv6_Add_PotentialRouter.Item(currentIndeX).Index = currentIndeX
        IPv6_Add_PotentialRouter.Item(currentIndeX).SyntaxPosition = displaysyntax_position
        IPv6_Add_PotentialRouter.Item(currentIndeX).Switch = "interface="
        '///////////////////////////////////////////////////////////////////

        '1. 
        COMMAND_ = InitializeMyCommandItem()
        currentIndeX += 1
        displaysyntax_position += 1
        COMMAND_.Index = currentIndeX
        COMMAND_.DisplayName = "IPv6 Address"
        COMMAND_.Switch = "address="
        ' Unlike the address in the neighbor list, this address entry is not marked IsRequired.
        COMMAND_.InputControlType = InputControlTypeEnum.TextBox
        COMMAND_.ConcatenateTextValueToPrevText = True
        COMMAND_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        COMMAND_.SyntaxPosition = displaysyntax_position
        ReDim Preserve IPv6_Add_PotentialRouter.Item(currentIndeX)
        IPv6_Add_PotentialRouter.Item(currentIndeX) = COMMAND_

        '2. help 
        Dim _Help As alnerel.MyCommandItem
        _Help = New alnerel.MyCommandItem
        currentIndeX += 1
        displaysyntax_position += 1
        _Help.Index = currentIndeX
        _Help.DisplayName = "Help"
        _Help.Switch = "?"
        _Help.ExecuteOnDBLClick = True
        _Help.PermanentBgColor = globalHelpItemBackgroundColoR_
        _Help.IsHelpItem = True
        ' As the last entry, Help gets index 2 and position 9.
        _Help.SyntaxPosition = displaysyntax_position
        ReDim Preserve IPv6_Add_PotentialRouter.Item(currentIndeX)
        IPv6_Add_PotentialRouter.Item(currentIndeX) = _Help

        ' Count is the last index plus one: 2 + 1 = 3 entries.
        IPv6_Add_PotentialRouter.Count = currentIndeX + 1
        Return IPv6_Add_PotentialRouter
    End Function
End Module
