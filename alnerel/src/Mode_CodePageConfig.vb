''' <summary>
''' Builds the two items for the code page command: a text-or-combo field for the code page number
''' under select= and a /status check box. The items are appended with indexes 0 and 1, and their
''' syntax positions continue from a local copy of globalNextSyntaxPosition_. Each item's
''' ExclusiveList names the other item's switch followed by "-".
''' </summary>
Module Mode_CodePageConfig
    Function InitializeModeCodePageConfigData() As MyCommandItemCollection
        Dim commandItems As MyCommandItemCollection
        commandItems.ExtractDataOfSelectedItemOnly = False
        commandItems.IsEndOfBranch = True
        commandItems.CurrentlySelectedItemIndex = -1

        Dim l As Integer = -1
        ' The shared counter advances only once here. For example, 20 becomes 21, and the two
        ' items get positions 22 and 23 from the local copy.
        globalNextSyntaxPosition_ += 1

        Dim tempSyntaxPosition As Integer = globalNextSyntaxPosition_
        Dim modeCodePageConfigItem1 As MyCommandItem = InitializeMyCommandItem()
        l += 1
        tempSyntaxPosition += 1
        modeCodePageConfigItem1.Index = l
        modeCodePageConfigItem1.DisplayName = "code page to use"
        modeCodePageConfigItem1.Switch = "select="
        modeCodePageConfigItem1.ExclusiveList = "/status-"
        modeCodePageConfigItem1.InputControlType = InputControlTypeEnum.TextAndComboBox
        modeCodePageConfigItem1.AutoQuote = True
        ' This call uses both flags True, comes before the entries and has an unused result. Each
        ' entry then takes its index from a False, False call.
        IncrementComboIndex(True, True)
        ' Each entry pairs a readable name with the bare code page number as its second argument.
        SetComboBoxData(modeCodePageConfigItem1.ComboBoxItems, "United States", "437", IncrementComboIndex(False, False))
        SetComboBoxData(modeCodePageConfigItem1.ComboBoxItems, "Multilingual (Latin I)", "850", IncrementComboIndex(False, False))
        SetComboBoxData(modeCodePageConfigItem1.ComboBoxItems, "Slavic (Latin II)", "852", IncrementComboIndex(False, False))
        SetComboBoxData(modeCodePageConfigItem1.ComboBoxItems, "Cyrillic (Russian)", "855", IncrementComboIndex(False, False))
        SetComboBoxData(modeCodePageConfigItem1.ComboBoxItems, "Turkish", "857", IncrementComboIndex(False, False))
        SetComboBoxData(modeCodePageConfigItem1.ComboBoxItems, "Portuguese", "860", IncrementComboIndex(False, False))
        SetComboBoxData(modeCodePageConfigItem1.ComboBoxItems, "Icelandic", "861", IncrementComboIndex(False, False))
        SetComboBoxData(modeCodePageConfigItem1.ComboBoxItems, "Canadian-French", "863", IncrementComboIndex(False, False))
        SetComboBoxData(modeCodePageConfigItem1.ComboBoxItems, "Nordic", "865", IncrementComboIndex(False, False))
        SetComboBoxData(modeCodePageConfigItem1.ComboBoxItems, "Russian", "866", IncrementComboIndex(False, False))
        SetComboBoxData(modeCodePageConfigItem1.ComboBoxItems, "Modern Greek", "869", IncrementComboIndex(False, False))
        modeCodePageConfigItem1.ConcatenateTextValueToPrevText = True
        modeCodePageConfigItem1.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        modeCodePageConfigItem1.SyntaxPosition = tempSyntaxPosition

        ReDim Preserve commandItems.Item(l)
        commandItems.Item(l) = modeCodePageConfigItem1

        Dim modeCodePageConfigItem2 As MyCommandItem = InitializeMyCommandItem()
        l += 1
        tempSyntaxPosition += 1
        modeCodePageConfigItem2.Index = l
        modeCodePageConfigItem2.DisplayName = "Display numbers of current code pages"
        modeCodePageConfigItem2.Switch = "/status"
        ' This mirrors the first item's ExclusiveList, since each names the other's switch.
        ' Changing either switch string means updating both lists.
        modeCodePageConfigItem2.ExclusiveList = "select=-"
        modeCodePageConfigItem2.InputControlType = InputControlTypeEnum.CheckBox
        modeCodePageConfigItem2.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        modeCodePageConfigItem2.SyntaxPosition = tempSyntaxPosition

        ReDim Preserve commandItems.Item(l)
        commandItems.Item(l) = modeCodePageConfigItem2

        ' Two items leave l at 1, so Count is 2.
        commandItems.Count = l + 1
        Return commandItems
    End Function
End Module
