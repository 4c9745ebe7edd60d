''' <summary>
''' Builds the leaf option list for the supplemental TCP settings: six option entries, each with a
''' switch ending in "=" and either a fixed choice list or free text, followed by a Help entry.
''' Entries are added in order, and each gets the next index and the next syntax position. The array
''' grows by one slot before each entry is stored in it. Each choice list begins with a call to
''' Declarations.IncrementComboIndex(True, True), and each choice then passes IncrementComboIndex to
''' SetComboBoxData. Only the template entry is marked required.
''' </summary>
Module Interface_TCP_Set_Supplemental
    Function InitializeNetshInterfaceTCPSetSupplementalData() As MyCommandItemCollection
        ' False here, while the parent menu level sets it True.
        InitializeNetshInterfaceTCPSetSupplementalData.ExtractDataOfSelectedItemOnly = False
        ' Marks this collection as a leaf; none of its entries sets SubCommandsCollection.
        InitializeNetshInterfaceTCPSetSupplementalData.IsEndOfBranch = True
        InitializeNetshInterfaceTCPSetSupplementalData.CurrentlySelectedItemIndex = -1
        Dim aNewItem As New MyCommandItem
        Dim cIData As Integer = -1
        Dim SpaceMultiplier As Integer
        ' Starts at 5 and is raised before each entry, so template gets 6, minrto 7, icw 8,
        ' congestionprovider 9, enablecwndrestart 10, delayedacktimeout 11 and Help 12.
        SpaceMultiplier = 5

        'add supplemental template
        aNewItem = Functions.InitializeMyCommandItem
        cIData += 1
        SpaceMultiplier += 1
        aNewItem.Index = cIData
        aNewItem.DisplayName = "template"
        aNewItem.Switch = "template="
        aNewItem.InputControlType = InputControlTypeEnum.ComboBox
        ' This is the only entry in these lists marked as required.
        aNewItem.IsRequired = True
        aNewItem.AutoQuote = True
        ' Starts the template choice list; the same (True, True) call comes before every choice
        ' list in these modules.
        Declarations.IncrementComboIndex(True, True)
        ' The five choices keep the order in which they are added: Internet, Datacenter,
        ' Automatic, Custom, Compat.
        SetComboBoxData(aNewItem.ComboBoxItems, "Internet", "internet", Declarations.IncrementComboIndex)
        SetComboBoxData(aNewItem.ComboBoxItems, "Datacenter", "datacenter", Declarations.IncrementComboIndex)
        SetComboBoxData(aNewItem.ComboBoxItems, "Automatic", "automatic", Declarations.IncrementComboIndex)
        SetComboBoxData(aNewItem.ComboBoxItems, "Custom", "custom", Declarations.IncrementComboIndex)
        SetComboBoxData(aNewItem.ComboBoxItems, "Compat", "compat", Declarations.IncrementComboIndex)
        ' Set on every option entry in this list but not on Help.
        aNewItem.ConcatenateTextValueToPrevText = True
        aNewItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aNewItem.SyntaxPosition = SpaceMultiplier
        ' The array is grown to cIData + 1 slots before the entry is stored, so the assignment on
        ' the next line stays in range.
        ReDim Preserve InitializeNetshInterfaceTCPSetSupplementalData.Item(cIData)
        InitializeNetshInterfaceTCPSetSupplementalData.Item(cIData) = aNewItem

        'add supplemental minrto
        aNewItem = Functions.InitializeMyCommandItem
        cIData += 1
        SpaceMultiplier += 1
        aNewItem.Index = cIData
        aNewItem.DisplayName = "retransmission timeout"
        aNewItem.Switch = "minrto="
        ' minrto, icw and delayedacktimeout are the three TextBox entries here; they take free
        ' input and have no choice list.
        aNewItem.InputControlType = InputControlTypeEnum.TextBox
        aNewItem.AutoQuote = True
        aNewItem.ConcatenateTextValueToPrevText = True
        aNewItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aNewItem.SyntaxPosition = SpaceMultiplier
        ReDim Preserve InitializeNetshInterfaceTCPSetSupplementalData.Item(cIData)
        InitializeNetshInterfaceTCPSetSupplementalData.Item(cIData) = aNewItem

        'add supplemental icw
        aNewItem = Functions.InitializeMyCommandItem
        cIData += 1
        SpaceMultiplier += 1
        aNewItem.Index = cIData
        aNewItem.DisplayName = "initial congestion window"
        aNewItem.Switch = "icw="
        aNewItem.InputControlType = InputControlTypeEnum.TextBox
        aNewItem.AutoQuote = True
        aNewItem.ConcatenateTextValueToPrevText = True
        aNewItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aNewItem.SyntaxPosition = SpaceMultiplier
        ReDim Preserve InitializeNetshInterfaceTCPSetSupplementalData.Item(cIData)
        InitializeNetshInterfaceTCPSetSupplementalData.Item(cIData) = aNewItem

        'add supplemental congestionprovider
        aNewItem = Functions.InitializeMyCommandItem
        cIData += 1
        SpaceMultiplier += 1
        aNewItem.Index = cIData
        aNewItem.DisplayName = "congestion provider"
        aNewItem.Switch = "congestionprovider="
        aNewItem.InputControlType = InputControlTypeEnum.ComboBox
        aNewItem.AutoQuote = True
        ' Starts the congestionprovider choice list, which has four choices: none, ctcp, dctcp and
        ' default.
        Declarations.IncrementComboIndex(True, True)
        SetComboBoxData(aNewItem.ComboBoxItems, "None", "none", Declarations.IncrementComboIndex)
        SetComboBoxData(aNewItem.ComboBoxItems, "CTCP", "ctcp", Declarations.IncrementComboIndex)
        SetComboBoxData(aNewItem.ComboBoxItems, "DCTCP", "dctcp", Declarations.IncrementComboIndex)
        SetComboBoxData(aNewItem.ComboBoxItems, "Default", "default", Declarations.IncrementComboIndex)
        aNewItem.ConcatenateTextValueToPrevText = True
        aNewItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aNewItem.SyntaxPosition = SpaceMultiplier
        ReDim Preserve InitializeNetshInterfaceTCPSetSupplementalData.Item(cIData)
        InitializeNetshInterfaceTCPSetSupplementalData.Item(cIData) = aNewItem

        'add supplemental enablecwndrestart
        aNewItem = Functions.InitializeMyCommandItem
        cIData += 1
        SpaceMultiplier += 1
        aNewItem.Index = cIData
        aNewItem.DisplayName = "congestion window restart"
        aNewItem.Switch = "enablecwndrestart="
        aNewItem.InputControlType = InputControlTypeEnum.ComboBox
        aNewItem.AutoQuote = True
        ' Starts the enablecwndrestart list, which has three choices: enabled, disabled and
        ' default.
        Declarations.IncrementComboIndex(True, True)
        SetComboBoxData(aNewItem.ComboBoxItems, "Enabled", "enabled", Declarations.IncrementComboIndex)
        SetComboBoxData(aNewItem.ComboBoxItems, "Disabled", "disabled", Declarations.IncrementComboIndex)
        SetComboBoxData(aNewItem.ComboBoxItems, "Default", "default", Declarations.IncrementComboIndex)
        aNewItem.ConcatenateTextValueToPrevText = True
        aNewItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aNewItem.SyntaxPosition = SpaceMultiplier
        ReDim Preserve InitializeNetshInterfaceTCPSetSupplementalData.Item(cIData)
        InitializeNetshInterfaceTCPSetSupplementalData.Item(cIData) = aNewItem


        'add supplemental delayedacktimeout
        aNewItem = Functions.InitializeMyCommandItem
        cIData += 1
        SpaceMultiplier += 1
        aNewItem.Index = cIData
        aNewItem.DisplayName = "delayed ack timeout"
        aNewItem.Switch = "delayedacktimeout="
        aNewItem.InputControlType = InputControlTypeEnum.TextBox
        aNewItem.AutoQuote = True
        aNewItem.ConcatenateTextValueToPrevText = True
        aNewItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aNewItem.SyntaxPosition = SpaceMultiplier
        ReDim Preserve InitializeNetshInterfaceTCPSetSupplementalData.Item(cIData)
        InitializeNetshInterfaceTCPSetSupplementalData.Item(cIData) = aNewItem

        'add help
        Dim aLastItem As New MyCommandItem
        cIData += 1
        ' After this step SpaceMultiplier is 12 and cIData is 6.
        SpaceMultiplier += 1
        aLastItem.Index = cIData
        aLastItem.DisplayName = "Help"
        aLastItem.Switch = "?"
        aLastItem.ExecuteOnDBLClick = True
        aLastItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        aLastItem.IsHelpItem = True
        aLastItem.SyntaxPosition = SpaceMultiplier
        ReDim Preserve InitializeNetshInterfaceTCPSetSupplementalData.Item(cIData)
        InitializeNetshInterfaceTCPSetSupplementalData.Item(cIData) = aLastItem


        ' Count = 6 + 1 = 7 entries: six options plus Help.
        InitializeNetshInterfaceTCPSetSupplementalData.Count = cIData + 1
    End Function


End Module
