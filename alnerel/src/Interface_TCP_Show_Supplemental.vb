''' <summary>
''' Builds the leaf list for showing supplemental settings: a "template=" combo with the same five
''' choices as the set command's template entry, followed by Help. Here the template entry is not
''' marked IsRequired, unlike the one in the set list.
''' </summary>
Module Interface_TCP_Show_Supplemental
    Function InitializeNetshInterfaceTCPShowSupplementalData() As MyCommandItemCollection
        InitializeNetshInterfaceTCPShowSupplementalData.ExtractDataOfSelectedItemOnly = False
        InitializeNetshInterfaceTCPShowSupplementalData.IsEndOfBranch = True
        InitializeNetshInterfaceTCPShowSupplementalData.CurrentlySelectedItemIndex = -1
        Dim aNewItem As New MyCommandItem
        Dim cIData As Integer = -1
        Dim SpaceMultiplier As Integer
        SpaceMultiplier = 5

        'add supplemental template
        aNewItem = Functions.InitializeMyCommandItem
        cIData += 1
        SpaceMultiplier += 1
        aNewItem.Index = cIData
        aNewItem.DisplayName = "template"
        aNewItem.Switch = "template="
        aNewItem.InputControlType = InputControlTypeEnum.ComboBox
        aNewItem.AutoQuote = True
        ' Starts the template choice list; the five choices below keep the order in which they are
        ' added.
        Declarations.IncrementComboIndex(True, True)
        SetComboBoxData(aNewItem.ComboBoxItems, "Internet", "internet", Declarations.IncrementComboIndex)
        SetComboBoxData(aNewItem.ComboBoxItems, "Datacenter", "datacenter", Declarations.IncrementComboIndex)
        SetComboBoxData(aNewItem.ComboBoxItems, "Automatic", "automatic", Declarations.IncrementComboIndex)
        SetComboBoxData(aNewItem.ComboBoxItems, "Custom", "custom", Declarations.IncrementComboIndex)
        SetComboBoxData(aNewItem.ComboBoxItems, "Compat", "compat", Declarations.IncrementComboIndex)
        aNewItem.ConcatenateTextValueToPrevText = True
        aNewItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' template gets position 6, and Help gets 7.
        aNewItem.SyntaxPosition = SpaceMultiplier
        ReDim Preserve InitializeNetshInterfaceTCPShowSupplementalData.Item(cIData)
        InitializeNetshInterfaceTCPShowSupplementalData.Item(cIData) = aNewItem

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
        ReDim Preserve InitializeNetshInterfaceTCPShowSupplementalData.Item(cIData)
        InitializeNetshInterfaceTCPShowSupplementalData.Item(cIData) = aLastItem

        ' Count = 1 + 1 = 2 entries: template and Help.
        InitializeNetshInterfaceTCPShowSupplementalData.Count = cIData + 1
    End Function


End Module
