''' <summary>
''' Builds the parameter list for the Chimney port branch. It holds a required State chosen from
''' Enabled or Disabled, required local and remote ports, then Help. Each port field is a
''' text-and-combo control whose single preset, All Ports, sends "*", so a specific port can be
''' typed or the wildcard chosen. Items come fresh from InitializeMyCommandItem, take the next index
''' and syntax position, and are appended by growing the array. The list ends its branch and is not
''' limited to the selected item's data.
''' </summary>
Module Interface_TCP_Add_ChimneyPort
    Function InitializeNetshInterfaceTCPAddChimneyPortData() As MyCommandItemCollection
        InitializeNetshInterfaceTCPAddChimneyPortData.ExtractDataOfSelectedItemOnly = False
        InitializeNetshInterfaceTCPAddChimneyPortData.IsEndOfBranch = True
        InitializeNetshInterfaceTCPAddChimneyPortData.CurrentlySelectedItemIndex = -1
        Dim anItem As New MyCommandItem
        Dim itmIdx As Integer = -1
        ' Each item increments before use, so State gets 6, Local Port gets 7, Remote Port gets 8
        ' and Help gets 9.
        Dim syntaxPos As Integer = 5
        
        
        '------------------------------------------------------
        anItem = InitializeMyCommandItem()
        itmIdx = itmIdx + 1: syntaxPos = syntaxPos + 1
        anItem.Index = itmIdx
        anItem.DisplayName = "State"
        anItem.Switch = "state="
        anItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        anItem.IsRequired = True
        ' Two slots, indices 0 and 1, with Count set to match. The indices used on the four lines
        ' below must stay within that range, or the array access throws.
        ReDim anItem.ComboBoxItems.Item(1) : anItem.ComboBoxItems.Count = 2
        ' Called once with True before the index calls that follow, as in the other combo blocks.
        IncrementComboIndex(True, True)
        anItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Enabled"
        anItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "enabled"
        anItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Disabled"
        anItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "disabled"
        anItem.ConcatenateTextValueToPrevText = True
        anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        anItem.SyntaxPosition = syntaxPos
        ReDim Preserve InitializeNetshInterfaceTCPAddChimneyPortData.Item(itmIdx)
        InitializeNetshInterfaceTCPAddChimneyPortData.Item(itmIdx) = anItem
        '------------------------------------------------------
        anItem = InitializeMyCommandItem()
        itmIdx = itmIdx + 1: syntaxPos = syntaxPos + 1
        anItem.Index = itmIdx
        anItem.DisplayName = "Local Port"
        anItem.Switch = "localport="
        anItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        anItem.IsRequired = True
        ' One slot, index 0, with Count 1. Both index calls below must land on 0, since any other
        ' index throws.
        ReDim anItem.ComboBoxItems.Item(0) : anItem.ComboBoxItems.Count = 1
        IncrementComboIndex(True, True)
        anItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "All Ports"
        ' The wildcard is offered through the combo, while the text part of the control still
        ' takes a typed port number.
        anItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "*"
        anItem.ConcatenateTextValueToPrevText = True
        anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        anItem.SyntaxPosition = syntaxPos
        ReDim Preserve InitializeNetshInterfaceTCPAddChimneyPortData.Item(itmIdx)
        InitializeNetshInterfaceTCPAddChimneyPortData.Item(itmIdx) = anItem
        '------------------------------------------------------
        anItem = InitializeMyCommandItem()
        itmIdx = itmIdx + 1: syntaxPos = syntaxPos + 1
        anItem.Index = itmIdx
        anItem.DisplayName = "Remote Port"
        anItem.Switch = "remoteport="
        anItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        anItem.IsRequired = True
        ReDim anItem.ComboBoxItems.Item(0) : anItem.ComboBoxItems.Count = 1
        IncrementComboIndex(True, True)
        anItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "All Ports"
        anItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "*"
        anItem.ConcatenateTextValueToPrevText = True
        anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        anItem.SyntaxPosition = syntaxPos
        ReDim Preserve InitializeNetshInterfaceTCPAddChimneyPortData.Item(itmIdx)
        InitializeNetshInterfaceTCPAddChimneyPortData.Item(itmIdx) = anItem
        '==============================================================
        Dim helpItm As New MyCommandItem
        itmIdx = itmIdx + 1: syntaxPos = syntaxPos + 1
        helpItm.Index = itmIdx
        helpItm.DisplayName = "Help"
        helpItm.Switch = "?"
        helpItm.ExecuteOnDBLClick = True
        helpItm.PermanentBgColor = globalHelpItemBackgroundColoR_
        helpItm.IsHelpItem = True
        helpItm.SyntaxPosition = syntaxPos
        ReDim Preserve InitializeNetshInterfaceTCPAddChimneyPortData.Item(itmIdx)
        InitializeNetshInterfaceTCPAddChimneyPortData.Item(itmIdx) = helpItm
        '=========================================================================
        InitializeNetshInterfaceTCPAddChimneyPortData.Count = itmIdx + 1
    End Function
    
End Module
