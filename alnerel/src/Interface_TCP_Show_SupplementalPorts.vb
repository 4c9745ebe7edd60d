''' <summary>
''' Builds the leaf list for showing supplemental port data: a "level=" combo with the choices
''' normal and verbose, followed by Help. The choice array is allocated here and filled slot by
''' slot, in the same way as the chimney application list.
''' </summary>
Module Interface_TCP_Show_SupplementalPorts
    Function InitializeNetshInterfaceTCPShowSupplementalPortsData() As MyCommandItemCollection
        InitializeNetshInterfaceTCPShowSupplementalPortsData.ExtractDataOfSelectedItemOnly = False
        InitializeNetshInterfaceTCPShowSupplementalPortsData.IsEndOfBranch = True
        InitializeNetshInterfaceTCPShowSupplementalPortsData.CurrentlySelectedItemIndex = -1
        Dim aNewItem As New MyCommandItem
        Dim cIData As Integer = -1
        Dim SpaceMultiplier As Integer
        SpaceMultiplier = 5

        'level
        aNewItem = Functions.InitializeMyCommandItem
        cIData += 1
        SpaceMultiplier += 1
        aNewItem.Index = cIData
        aNewItem.DisplayName = "Level of display"
        aNewItem.Switch = "level="
        ' Tags this entry with shared values group 44; it is the only entry in these modules that
        ' sets SharedValuesGroupIndex.
        aNewItem.SharedValuesGroupIndex = 44
        aNewItem.InputControlType = InputControlTypeEnum.ComboBox
        ' Two slots (0 and 1) match Count = 2; each slot gets its DisplayName and then its Switch.
        aNewItem.ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
        aNewItem.ComboBoxItems.Count = 2
        Declarations.IncrementComboIndex(True, True)
        aNewItem.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "Normal"
        aNewItem.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "normal"
        aNewItem.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "Verbose"
        aNewItem.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "verbose"
        aNewItem.ConcatenateTextValueToPrevText = True
        aNewItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aNewItem.SyntaxPosition = SpaceMultiplier
        ReDim Preserve InitializeNetshInterfaceTCPShowSupplementalPortsData.Item(cIData)
        InitializeNetshInterfaceTCPShowSupplementalPortsData.Item(cIData) = aNewItem

        'help
        Dim aLastItem As New MyCommandItem
        cIData += 1
        SpaceMultiplier += 1
        aLastItem.Index = cIData
        aLastItem.DisplayName = "Help"
        ' The help switch here is "/?", while the other lists in these modules use "?".
        aLastItem.Switch = "/?"
        aLastItem.ExecuteOnDBLClick = True
        aLastItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        aLastItem.IsHelpItem = True
        aLastItem.SyntaxPosition = SpaceMultiplier
        ReDim Preserve InitializeNetshInterfaceTCPShowSupplementalPortsData.Item(cIData)
        InitializeNetshInterfaceTCPShowSupplementalPortsData.Item(cIData) = aLastItem


        ' Count = 1 + 1 = 2 entries: level and Help.
        InitializeNetshInterfaceTCPShowSupplementalPortsData.Count = cIData + 1
    End Function


End Module
