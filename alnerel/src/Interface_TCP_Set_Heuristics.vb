''' <summary>
''' Builds the heuristics option list in the same shape as the global TCP list. It has two combo
''' items, switches "wsh=" and "forcews=", each offering enabled, disabled and default through
''' SetComboBoxData. A Help item comes last. Each item gets its own syntax position, the collection
''' marks the end of its branch, and ExtractDataOfSelectedItemOnly is off.
''' </summary>
Module Interface_TCP_Set_Heuristics
    Public Function InitializeNetshInterfaceTCPSetHeuristicsData() As MyCommandItemCollection
        Dim InterfaceTcpSetHeuristicsData As New MyCommandItemCollection
        InterfaceTcpSetHeuristicsData.ExtractDataOfSelectedItemOnly = False
        InterfaceTcpSetHeuristicsData.IsEndOfBranch = True
        InterfaceTcpSetHeuristicsData.CurrentlySelectedItemIndex = -1

        Dim TempItem As New MyCommandItem

        Dim ItemIndex As Integer = -1
        ' SyntaxPosition is raised before each item, so wsh takes position 6, forcews 7 and Help
        ' 8.
        Dim SyntaxPosition As Integer = 5

        ' Get 1st Possible Global Item
        TempItem = InitializeMyCommandItem()

        ItemIndex += 1
        SyntaxPosition += 1

        TempItem.Index = ItemIndex
        TempItem.DisplayName = "windows scaling heuristics"
        TempItem.Switch = "wsh="
        TempItem.InputControlType = InputControlTypeEnum.ComboBox
        TempItem.AutoQuote = True

        ' IncrementComboIndex(True, True) runs once before this item's SetComboBoxData calls. The
        ' block sets no ReDim or Count for the combo list.
        IncrementComboIndex(True, True)
        ' Possible Values

        SetComboBoxData(TempItem.ComboBoxItems, "Enabled", "enabled", IncrementComboIndex(False, False))
        SetComboBoxData(TempItem.ComboBoxItems, "Disabled", "disabled", IncrementComboIndex(False, False))
        SetComboBoxData(TempItem.ComboBoxItems, "Default", "default", IncrementComboIndex(False, False))

        TempItem.ConcatenateTextValueToPrevText = True
        TempItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TempItem.SyntaxPosition = SyntaxPosition

        ReDim Preserve InterfaceTcpSetHeuristicsData.Item(ItemIndex)
        InterfaceTcpSetHeuristicsData.Item(ItemIndex) = TempItem

        ' Get Next Possible Global Item
        TempItem = InitializeMyCommandItem()

        ItemIndex += 1
        SyntaxPosition += 1

        TempItem.Index = ItemIndex
        TempItem.DisplayName = "force window scaling"
        TempItem.Switch = "forcews="
        TempItem.InputControlType = InputControlTypeEnum.ComboBox
        TempItem.AutoQuote = True

        ' The second combo block begins the same way, before its own three values.
        IncrementComboIndex(True, True)
        ' Possible Values

        SetComboBoxData(TempItem.ComboBoxItems, "Enabled", "enabled", IncrementComboIndex(False, False))
        SetComboBoxData(TempItem.ComboBoxItems, "Disabled", "disabled", IncrementComboIndex(False, False))
        SetComboBoxData(TempItem.ComboBoxItems, "Default", "default", IncrementComboIndex(False, False))

        TempItem.ConcatenateTextValueToPrevText = True
        TempItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TempItem.SyntaxPosition = SyntaxPosition

        ' The array grows to two slots and forcews is stored at index 1.
        ReDim Preserve InterfaceTcpSetHeuristicsData.Item(ItemIndex)
        InterfaceTcpSetHeuristicsData.Item(ItemIndex) = TempItem

        Dim HelpSwitch As New MyCommandItem


        ' Help is index 2 at position 8. It is created with New and marked IsHelpItem with the
        ' help background color.
        ItemIndex += 1
        SyntaxPosition += 1
        HelpSwitch.Index = ItemIndex
        HelpSwitch.DisplayName = "Help"
        HelpSwitch.Switch = "?"
        HelpSwitch.ExecuteOnDBLClick = True
        HelpSwitch.PermanentBgColor = globalHelpItemBackgroundColoR_
        HelpSwitch.IsHelpItem = True
        HelpSwitch.SyntaxPosition = SyntaxPosition
        ReDim Preserve InterfaceTcpSetHeuristicsData.Item(ItemIndex)
        InterfaceTcpSetHeuristicsData.Item(ItemIndex) = HelpSwitch

        ' Slots 0 to 2 are filled, so Count is 3.
        InterfaceTcpSetHeuristicsData.Count = ItemIndex + 1
        Return InterfaceTcpSetHeuristicsData
    End Function
End Module
