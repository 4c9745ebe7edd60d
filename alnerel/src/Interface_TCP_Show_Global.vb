''' <summary>
''' Builds the leaf list for showing global TCP settings: a "store=" combo with the choices active
''' and persistent, followed by Help. Its syntax positions start one higher than those of the
''' sibling leaf lists because its base is 6 and not 5.
''' </summary>
Module Interface_TCP_Show_Global
    Function InitializeNetshInterfaceTCPShowGlobalData() As MyCommandItemCollection
        InitializeNetshInterfaceTCPShowGlobalData.ExtractDataOfSelectedItemOnly = False
        InitializeNetshInterfaceTCPShowGlobalData.IsEndOfBranch = True
        InitializeNetshInterfaceTCPShowGlobalData.CurrentlySelectedItemIndex = -1
        Dim aNewItem As New MyCommandItem
        Dim cIData As Integer = -1
        Dim SpaceMultiplier As Integer
        ' The base is 6, so store gets position 7 and Help gets position 8.
        SpaceMultiplier = 6

        'add store
        aNewItem = Functions.InitializeMyCommandItem
        cIData += 1
        SpaceMultiplier += 1
        aNewItem.Index = cIData
        aNewItem.DisplayName = "Store"
        aNewItem.Switch = "store="
        aNewItem.InputControlType = InputControlTypeEnum.ComboBox
        ' Two slots (0 and 1) match Count = 2. They are filled directly below, DisplayName and
        ' then Switch for each choice, and "active" is the choice described as the default.
        aNewItem.ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
        aNewItem.ComboBoxItems.Count = 2
        Declarations.IncrementComboIndex(True, True)
        aNewItem.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "Show information in the stack (default)"
        aNewItem.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "active"
        aNewItem.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "Show persistent information"
        aNewItem.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "persistent"
        aNewItem.ConcatenateTextValueToPrevText = True
        aNewItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aNewItem.SyntaxPosition = SpaceMultiplier
        ReDim Preserve InitializeNetshInterfaceTCPShowGlobalData.Item(cIData)
        InitializeNetshInterfaceTCPShowGlobalData.Item(cIData) = aNewItem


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
        ReDim Preserve InitializeNetshInterfaceTCPShowGlobalData.Item(cIData)
        InitializeNetshInterfaceTCPShowGlobalData.Item(cIData) = aLastItem

        ' Count = 1 + 1 = 2 entries: store and Help.
        InitializeNetshInterfaceTCPShowGlobalData.Count = cIData + 1
    End Function


End Module
