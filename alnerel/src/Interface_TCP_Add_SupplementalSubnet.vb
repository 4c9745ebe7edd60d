''' <summary>
''' Builds the parameter list for the add supplemental subnet command as a MyCommandItemCollection
''' of three required items and a trailing Help item. Each item is filled field by field, then
''' stored with ReDim Preserve in the slot equal to its Index, and Count is set only after the last
''' one. Two counters, itmIdx and syntaxPos, rise together before each item, which ties every Index
''' to its SyntaxPosition. The two combo items get their choices through SetComboBoxData, with slots
''' taken from IncrementComboIndex, so the order of those calls is the order of the choices.
''' </summary>
Module Interface_TCP_Add_SupplementalSubnet
    ''' <summary>
    ''' Parameter list for adding a supplemental subnet filter: template, family, Address, then
    ''' Help, at positions 6 to 9.
    ''' </summary>
    Function InitializeNetshInterfaceTCPAddSupplementalSubnetData() As MyCommandItemCollection
        InitializeNetshInterfaceTCPAddSupplementalSubnetData.ExtractDataOfSelectedItemOnly = False
        InitializeNetshInterfaceTCPAddSupplementalSubnetData.IsEndOfBranch = True
        InitializeNetshInterfaceTCPAddSupplementalSubnetData.CurrentlySelectedItemIndex = -1
        Dim anItem As New MyCommandItem
        Dim itmIdx As Integer = -1
        Dim syntaxPos As Integer = 5
        
        '------------------------------------------------------
        anItem = InitializeMyCommandItem()
        ' Both counters rise by one per item, so SyntaxPosition is always Index + 6: template gets
        ' 0 and 6, family 1 and 7, Address 2 and 8, Help 3 and 9.
        itmIdx = itmIdx + 1: syntaxPos = syntaxPos + 1
        anItem.Index = itmIdx
        anItem.DisplayName = "template"
        anItem.Switch = "template="
        anItem.InputControlType = InputControlTypeEnum.TextAndComboBox 'COMBO
        anItem.IsRequired = True
        anItem.AutoQuote = True
        ' The five template choices come only through SetComboBoxData. Nothing here sizes
        ' ComboBoxItems or sets its Count.
        IncrementComboIndex(True, True)
        ' The slot argument comes from IncrementComboIndex as each call runs, so Internet takes
        ' the first slot handed out and Compat the last, and reordering these lines reorders the
        ' choices.
        SetComboBoxData(anItem.ComboBoxItems, "Internet", "internet", IncrementComboIndex(False, False))
        SetComboBoxData(anItem.ComboBoxItems, "Datacenter", "datacenter", IncrementComboIndex(False, False))
        SetComboBoxData(anItem.ComboBoxItems, "Automatic", "automatic", IncrementComboIndex(False, False))
        SetComboBoxData(anItem.ComboBoxItems, "Custom", "custom", IncrementComboIndex(False, False))
        SetComboBoxData(anItem.ComboBoxItems, "Compat", "compat", IncrementComboIndex(False, False))
        anItem.ConcatenateTextValueToPrevText = True
        anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        anItem.SyntaxPosition = syntaxPos
        ' For template itmIdx is 0, so the array is sized to one slot, and each later item grows
        ' it by one while keeping the earlier entries.
        ReDim Preserve InitializeNetshInterfaceTCPAddSupplementalSubnetData.Item(itmIdx)
        InitializeNetshInterfaceTCPAddSupplementalSubnetData.Item(itmIdx) = anItem
        '------------------------------------------------------
        anItem = InitializeMyCommandItem()
        itmIdx = itmIdx + 1: syntaxPos = syntaxPos + 1
        anItem.Index = itmIdx
        anItem.DisplayName = "family"
        anItem.Switch = "family="
        anItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        anItem.IsRequired = True
        anItem.AutoQuote = True
        ' Two choices. Their Switch values, ipv4 and ipv6, are what follows family= on the command
        ' line.
        IncrementComboIndex(True, True)
        ' ipv4 takes the earlier slot because its call runs first, and a third family needs only
        ' another line here, since this method sizes no combo array.
        SetComboBoxData(anItem.ComboBoxItems, "IP v4", "ipv4", IncrementComboIndex(False, False))
        SetComboBoxData(anItem.ComboBoxItems, "IP v6", "ipv6", IncrementComboIndex(False, False))
        anItem.ConcatenateTextValueToPrevText = True
        anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        anItem.SyntaxPosition = syntaxPos
        ReDim Preserve InitializeNetshInterfaceTCPAddSupplementalSubnetData.Item(itmIdx)
        InitializeNetshInterfaceTCPAddSupplementalSubnetData.Item(itmIdx) = anItem
        '------------------------------------------------------

        anItem = InitializeMyCommandItem()
        itmIdx = itmIdx + 1: syntaxPos = syntaxPos + 1
        anItem.Index = itmIdx
        anItem.DisplayName = "Address"
        anItem.Switch = "address="
        ' Typed entry with no browse dialog, unlike Application. The value is joined straight
        ' after address=.
        anItem.InputControlType = InputControlTypeEnum.TextBox
        anItem.IsRequired = True
        anItem.AutoQuote = True
        anItem.ConcatenateTextValueToPrevText = True
        anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        anItem.SyntaxPosition = syntaxPos
        ReDim Preserve InitializeNetshInterfaceTCPAddSupplementalSubnetData.Item(itmIdx)
        InitializeNetshInterfaceTCPAddSupplementalSubnetData.Item(itmIdx) = anItem
        '==============================================================
        
        Dim helpItm As New MyCommandItem
        ' Help is built with New instead of InitializeMyCommandItem, so it gets none of the values
        ' that function supplies, and it is neither required nor given combo choices.
        itmIdx = itmIdx + 1: syntaxPos = syntaxPos + 1
        helpItm.Index = itmIdx
        helpItm.DisplayName = "Help"
        helpItm.Switch = "?"
        helpItm.ExecuteOnDBLClick = True
        helpItm.PermanentBgColor = globalHelpItemBackgroundColoR_
        helpItm.IsHelpItem = True
        helpItm.SyntaxPosition = syntaxPos
        ' Count becomes itmIdx + 1, here 3 + 1 = 4.
        ReDim Preserve InitializeNetshInterfaceTCPAddSupplementalSubnetData.Item(itmIdx)
        InitializeNetshInterfaceTCPAddSupplementalSubnetData.Item(itmIdx) = helpItm
        '=========================================================================
        InitializeNetshInterfaceTCPAddSupplementalSubnetData.Count = itmIdx + 1
    End Function
    
End Module
