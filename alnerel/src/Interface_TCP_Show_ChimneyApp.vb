''' <summary>
''' Builds the leaf list for showing chimney offload application data: one "level=" combo with two
''' choices, followed by Help at index 1. Unlike the lists filled by SetComboBoxData, this one
''' allocates the choice array itself and writes each slot's DisplayName and Switch directly, using
''' the index that Declarations.IncrementComboIndex returns.
''' </summary>
Module Interface_TCP_Show_ChimneyApp
    Function InitializeNetshInterfaceTCPShowChimneyAppData() As MyCommandItemCollection
        InitializeNetshInterfaceTCPShowChimneyAppData.ExtractDataOfSelectedItemOnly = False
        InitializeNetshInterfaceTCPShowChimneyAppData.IsEndOfBranch = True
        InitializeNetshInterfaceTCPShowChimneyAppData.CurrentlySelectedItemIndex = -1
        Dim aNewItem As New MyCommandItem
        Dim cIData As Integer = -1
        Dim SpaceMultiplier As Integer
        ' level gets position 6 and Help gets position 7.
        SpaceMultiplier = 5

        'add level
        aNewItem = Functions.InitializeMyCommandItem
        cIData += 1
        SpaceMultiplier += 1
        aNewItem.Index = cIData
        aNewItem.DisplayName = "Display Level"
        aNewItem.Switch = "level="
        aNewItem.InputControlType = InputControlTypeEnum.ComboBox
        ' New MyComboBoxItemStruct(1) {} creates two slots, indices 0 and 1, which matches Count =
        ' 2 on the next line; the four index calls below must land only on these two slots.
        aNewItem.ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
        aNewItem.ComboBoxItems.Count = 2
        Declarations.IncrementComboIndex(True, True)
        ' Each choice is written as a pair, DisplayName first and then Switch: "normal" first,
        ' then "verbose".
        aNewItem.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "Display TCP connect IPv4 filters in TCP chimney offload table."
        aNewItem.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "normal"
        aNewItem.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "Display filters for all events in the TCP chimney offload table."
        aNewItem.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "verbose"
        aNewItem.ConcatenateTextValueToPrevText = True
        aNewItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aNewItem.SyntaxPosition = SpaceMultiplier
        ReDim Preserve InitializeNetshInterfaceTCPShowChimneyAppData.Item(cIData)
        InitializeNetshInterfaceTCPShowChimneyAppData.Item(cIData) = aNewItem

        'add help
        Dim aLastItem As New MyCommandItem
        cIData += 1
        SpaceMultiplier += 1
        aLastItem.Index = cIData
        aLastItem.DisplayName = "Help"
        aLastItem.Switch = "?"
        aLastItem.ExecuteOnDBLClick = True
        aLastItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        aLastItem.IsHelpItem = True
        aLastItem.SyntaxPosition = SpaceMultiplier
        ReDim Preserve InitializeNetshInterfaceTCPShowChimneyAppData.Item(cIData)
        InitializeNetshInterfaceTCPShowChimneyAppData.Item(cIData) = aLastItem

        ' Count = 1 + 1 = 2 entries: level and Help.
        InitializeNetshInterfaceTCPShowChimneyAppData.Count = cIData + 1
    End Function


End Module
