''' <summary>
''' Builds the parameter list for the supplemental port branch. It holds a required, auto-quoted
''' template picked from five preset names or typed, then required local and remote ports that each
''' offer "*" for all ports, then Help. Items come fresh from InitializeMyCommandItem, take the next
''' index and syntax position, and are appended by growing the array. The list ends its branch and
''' is not limited to the selected item's data. The two port items are set up exactly as in the
''' Chimney port list.
''' </summary>
Module Interface_TCP_Add_SupplementalPort
    ''' <summary>
    ''' Parameter list for adding or deleting a supplemental port filter: template, Local Port,
    ''' Remote Port, then Help. Positions run 6 to 9 from the starting 5.
    ''' </summary>
    Function InitializeNetshInterfaceTCPAddSupplementalPortData() As MyCommandItemCollection
        InitializeNetshInterfaceTCPAddSupplementalPortData.ExtractDataOfSelectedItemOnly = False
        InitializeNetshInterfaceTCPAddSupplementalPortData.IsEndOfBranch = True
        InitializeNetshInterfaceTCPAddSupplementalPortData.CurrentlySelectedItemIndex = -1
        Dim anItem As New MyCommandItem
        Dim itmIdx As Integer = -1
        ' Each item increments this before use, so the first item lands one past the starting
        ' value.
        Dim syntaxPos As Integer = 5
        '''''''''''''''''''''''''
        'template : Specifies a previously defined template that contains an ordered list of up to 2048 destination ports for adding.
        '''''''''''''''''''''''''
        '------------------------------------------------------
        anItem = InitializeMyCommandItem()
        itmIdx = itmIdx + 1: syntaxPos = syntaxPos + 1
        anItem.Index = itmIdx
        anItem.DisplayName = "template"
        anItem.Switch = "template="
        anItem.InputControlType = InputControlTypeEnum.TextAndComboBox 'COMBO
        anItem.IsRequired = True
        ' Only the template here is auto-quoted; the two port items leave AutoQuote at whatever
        ' InitializeMyCommandItem sets.
        anItem.AutoQuote = True
        ' Unlike the port blocks, the combo array here is not sized with ReDim first. Each of the
        ' five entries is handed to SetComboBoxData along with the collection and an index from
        ' IncrementComboIndex(False, False), whose second argument differs from the True used in
        ' the direct-index blocks.
        IncrementComboIndex(True, True)
        SetComboBoxData(anItem.ComboBoxItems, "Internet", "internet", IncrementComboIndex(False, False))
        SetComboBoxData(anItem.ComboBoxItems, "Datacenter", "datacenter", IncrementComboIndex(False, False))
        SetComboBoxData(anItem.ComboBoxItems, "Automatic", "automatic", IncrementComboIndex(False, False))
        SetComboBoxData(anItem.ComboBoxItems, "Custom", "custom", IncrementComboIndex(False, False))
        ' Compat is the fifth and last preset. The display name comes first and the switch value
        ' second in each call.
        SetComboBoxData(anItem.ComboBoxItems, "Compat", "compat", IncrementComboIndex(False, False))

        anItem.ConcatenateTextValueToPrevText = True
        anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        anItem.SyntaxPosition = syntaxPos
        ReDim Preserve InitializeNetshInterfaceTCPAddSupplementalPortData.Item(itmIdx)
        InitializeNetshInterfaceTCPAddSupplementalPortData.Item(itmIdx) = anItem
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
        ' The wildcard preset sends "*", while the text part of the control still takes a typed
        ' port.
        anItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "*"
        anItem.ConcatenateTextValueToPrevText = True
        anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        anItem.SyntaxPosition = syntaxPos
        ReDim Preserve InitializeNetshInterfaceTCPAddSupplementalPortData.Item(itmIdx)
        InitializeNetshInterfaceTCPAddSupplementalPortData.Item(itmIdx) = anItem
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
        ReDim Preserve InitializeNetshInterfaceTCPAddSupplementalPortData.Item(itmIdx)
        InitializeNetshInterfaceTCPAddSupplementalPortData.Item(itmIdx) = anItem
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
        ReDim Preserve InitializeNetshInterfaceTCPAddSupplementalPortData.Item(itmIdx)
        InitializeNetshInterfaceTCPAddSupplementalPortData.Item(itmIdx) = helpItm
        '=========================================================================
        InitializeNetshInterfaceTCPAddSupplementalPortData.Count = itmIdx + 1
    End Function
    
End Module
