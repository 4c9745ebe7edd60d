''' <summary>
''' Builds the leaf list for showing TCP heuristics: a "heuristics=" combo with the choices wsh and
''' forcews, followed by Help at index 1. Its choices are added through SetComboBoxData, not written
''' directly into a pre-sized array.
''' </summary>
Module Interface_TCP_Show_Heuristics
    Function InitializeNetshInterfaceTCPShowHeuristicsData() As MyCommandItemCollection
        InitializeNetshInterfaceTCPShowHeuristicsData.ExtractDataOfSelectedItemOnly = False
        InitializeNetshInterfaceTCPShowHeuristicsData.IsEndOfBranch = True
        InitializeNetshInterfaceTCPShowHeuristicsData.CurrentlySelectedItemIndex = -1
        Dim aNewItem As New MyCommandItem
        Dim cIData As Integer = -1
        Dim SpaceMultiplier As Integer
        SpaceMultiplier = 5

        'add heuristics
        aNewItem = Functions.InitializeMyCommandItem
        cIData += 1
        SpaceMultiplier += 1
        aNewItem.Index = cIData
        aNewItem.DisplayName = "heuristics"
        aNewItem.Switch = "heuristics="
        aNewItem.InputControlType = InputControlTypeEnum.ComboBox
        aNewItem.AutoQuote = True
        ' Starts the choice list; each of the two SetComboBoxData calls below takes its position
        ' from IncrementComboIndex.
        Declarations.IncrementComboIndex(True, True)
        SetComboBoxData(aNewItem.ComboBoxItems, "Windows scaling heuristics parameter", "wsh", Declarations.IncrementComboIndex)
        SetComboBoxData(aNewItem.ComboBoxItems, "Force window scaling on retransmit", "forcews", Declarations.IncrementComboIndex)
        aNewItem.ConcatenateTextValueToPrevText = True
        aNewItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' heuristics gets position 6, and Help gets 7 after the next increment.
        aNewItem.SyntaxPosition = SpaceMultiplier
        ReDim Preserve InitializeNetshInterfaceTCPShowHeuristicsData.Item(cIData)
        InitializeNetshInterfaceTCPShowHeuristicsData.Item(cIData) = aNewItem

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
        ReDim Preserve InitializeNetshInterfaceTCPShowHeuristicsData.Item(cIData)
        InitializeNetshInterfaceTCPShowHeuristicsData.Item(cIData) = aLastItem

        ' Count = 1 + 1 = 2 entries: heuristics and Help.
        InitializeNetshInterfaceTCPShowHeuristicsData.Count = cIData + 1
    End Function


End Module
