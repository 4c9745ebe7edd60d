''' <summary>
''' Builds and returns the entry list for a command that looks up one device by a name or by a
''' MAC/UUID, optionally limited by domain or forest, followed by help. Each entry is created,
''' filled and appended to a growing array, with its Index equal to its slot. Each entry's syntax
''' position comes from a local counter seeded by the shared globalNextSyntaxPosition_, which the
''' call advances by one. The device-name and identifier entries both carry dependency and
''' exclusivity strings that name each other.
''' </summary>
Module WdsUtil_Get_Device

    Public Function InitializeWdsUtilGetDeviceData() As alnerel.MyCommandItemCollection
        Dim CommandDataList As New alnerel.MyCommandItemCollection
        CommandDataList.ExtractDataOfSelectedItemOnly = False
        CommandDataList.IsEndOfBranch = True
        CommandDataList.CurrentlySelectedItemIndex = -1 ' indicating "nothing" is currently selected
        Dim commandItem As New alnerel.MyCommandItem

        ' The five entries occupy slots 0 to 4, so Count ends at 5.
        Dim itemCount As Integer = -1
        ' ******************** "/device:" *****************************
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
        ' With the shared counter at 0 beforehand it becomes 1, and /device: gets 2, /id: 3,
        ' /domain: 4, /forest: 5 and help 6.
        Dim currentSyntaxPosition As Integer = globalNextSyntaxPosition_
        commandItem = InitializeMyCommandItem()
        itemCount = itemCount + 1 ' 0
        currentSyntaxPosition = currentSyntaxPosition + 1
        commandItem.Index = itemCount
        commandItem.DisplayName = "Device name"
        commandItem.Switch = "/device:"
        ' The /id: entry below holds the mirror of these two strings with /device: in place of
        ' /id:, so renaming either switch means editing the strings on both entries.
        commandItem.DependencyPolicies = "/id:^4~0"
        commandItem.ExclusiveList = "/id:-"
        commandItem.InputControlType = InputControlTypeEnum.TextBox 'TEXT
        ' Both /device: and /id: are marked required, and each one's ExclusiveList names the
        ' other.
        commandItem.IsRequired = True
        commandItem.AutoQuote = True
        commandItem.ConcatenateTextValueToPrevText = True
        commandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        commandItem.SyntaxPosition = currentSyntaxPosition
        ReDim Preserve CommandDataList.Item(itemCount)
        CommandDataList.Item(itemCount) = commandItem

        ' ******************** "/id:" *****************************
        commandItem = InitializeMyCommandItem()
        itemCount = itemCount + 1 ' 1
        currentSyntaxPosition = currentSyntaxPosition + 1
        commandItem.Index = itemCount
        commandItem.DisplayName = "computer MAC / UUID"
        commandItem.Switch = "/id:"
        ' These strings mirror those on /device: above, with the switch names swapped.
        commandItem.DependencyPolicies = "/device:^4~0"
        commandItem.ExclusiveList = "/device:-"
        commandItem.InputControlType = InputControlTypeEnum.TextBox 'TEXT
        commandItem.IsRequired = True
        commandItem.AutoQuote = True
        commandItem.ConcatenateTextValueToPrevText = True
        commandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        commandItem.SyntaxPosition = currentSyntaxPosition
        ReDim Preserve CommandDataList.Item(itemCount)
        CommandDataList.Item(itemCount) = commandItem

        ' ******************** "/domain:" *****************************
        commandItem = InitializeMyCommandItem()
        itemCount = itemCount + 1 ' 2
        currentSyntaxPosition = currentSyntaxPosition + 1
        commandItem.Index = itemCount
        commandItem.DisplayName = "Domain"
        commandItem.Switch = "/domain:"
        ' The domain field is optional and has no dependency or exclusivity strings, just the
        ' quoted, joined text settings of the other text fields.
        commandItem.InputControlType = InputControlTypeEnum.TextBox 'TEXT
        commandItem.AutoQuote = True
        commandItem.ConcatenateTextValueToPrevText = True
        commandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        commandItem.SyntaxPosition = currentSyntaxPosition
        ReDim Preserve CommandDataList.Item(itemCount)
        CommandDataList.Item(itemCount) = commandItem

        ' ******************** "/forest:" *****************************
        commandItem = InitializeMyCommandItem()
        itemCount = itemCount + 1 ' 3
        currentSyntaxPosition = currentSyntaxPosition + 1
        commandItem.Index = itemCount
        commandItem.DisplayName = "search entire forest "
        commandItem.Switch = "/forest:"
        ' The forest selector uses the combined text and drop-down control, and it is not
        ' required.
        commandItem.InputControlType = InputControlTypeEnum.TextAndComboBox 'COMBOBOX
        '
        IncrementComboIndex(True, True)
        ' Here the display text and the value are the same word, yes or no, unlike the descriptive
        ' option texts in the other builders.
        SetComboBoxData(commandItem.ComboBoxItems, "yes", "yes", IncrementComboIndex(False, False))
        SetComboBoxData(commandItem.ComboBoxItems, "no", "no", IncrementComboIndex(False, False))
        '
        commandItem.ConcatenateTextValueToPrevText = True
        commandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        commandItem.SyntaxPosition = currentSyntaxPosition
        ReDim Preserve CommandDataList.Item(itemCount)
        CommandDataList.Item(itemCount) = commandItem

        '*********************** HELP Item *********************************
        Dim helpCommandItem As New alnerel.MyCommandItem
        ' The help entry takes slot 4 and the local counter's next value, so it always sorts after
        ' /forest:.
        itemCount = itemCount + 1
        currentSyntaxPosition = currentSyntaxPosition + 1
        helpCommandItem.Index = itemCount
        helpCommandItem.DisplayName = "Help"
        helpCommandItem.Switch = "/?"
        helpCommandItem.ExecuteOnDBLClick = True
        helpCommandItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        helpCommandItem.IsHelpItem = True
        helpCommandItem.SyntaxPosition = currentSyntaxPosition
        ReDim Preserve CommandDataList.Item(itemCount)
        CommandDataList.Item(itemCount) = helpCommandItem
        '*********************************************************
        CommandDataList.Count = itemCount + 1
        Return CommandDataList
    End Function

End Module
