''' <summary>
''' Builds and returns the entry list for a command with two checkbox flags, a quoted server name, a
''' required device-status selector and help. A new collection is filled in order, and its array
''' grows by one slot per entry, with each Index matching its slot. The two flags take fixed syntax
''' positions. The remaining entries number upward from the shared globalNextSyntaxPosition_, which
''' this call advances only once. The drop-down options are registered through the
''' IncrementComboIndex and SetComboBoxData pairing used by the other builders.
''' </summary>
Module WdsUtil_Get_AutoAddDevices

    Public Function InitializeWdsUtilGetAutoAddDevicesData() As alnerel.MyCommandItemCollection
        Dim CommandDataList As New alnerel.MyCommandItemCollection
        CommandDataList.ExtractDataOfSelectedItemOnly = False
        CommandDataList.IsEndOfBranch = True
        CommandDataList.CurrentlySelectedItemIndex = -1 ' indicating "nothing" is currently selected
        Dim commandItem As New alnerel.MyCommandItem

        ' Starting at -1 makes the first entry slot 0; the five entries end at slot 4, and Count
        ' becomes 5.
        Dim itemCount As Integer = -1
        ' ******************** "/progress" *****************************
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
        ' The local counter is stepped before every entry, including the two flags whose positions
        ' are fixed. With the shared counter at 0 first, /server: gets 4, /devicetype: 5 and help
        ' 6.
        Dim currentSyntaxPosition As Integer = globalNextSyntaxPosition_
        commandItem = InitializeMyCommandItem()
        itemCount = itemCount + 1 ' 0
        currentSyntaxPosition = currentSyntaxPosition + 1
        commandItem.Index = itemCount
        commandItem.DisplayName = "Display progress status"
        commandItem.Switch = "/progress"
        commandItem.SharedValuesGroupIndex = 65
        commandItem.InputControlType = InputControlTypeEnum.CheckBox 'CHECKBOX
        commandItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        ' This literal 2, and the 3 for /verbose below, match the /progress and /verbose entries
        ' of the all-servers builder, which also carry group indexes 65 and 66.
        commandItem.SyntaxPosition = 2
        ReDim Preserve CommandDataList.Item(itemCount)
        CommandDataList.Item(itemCount) = commandItem

        ' ******************** "/verbose" *****************************
        commandItem = InitializeMyCommandItem()
        itemCount = itemCount + 1 ' 1
        currentSyntaxPosition = currentSyntaxPosition + 1
        commandItem.Index = itemCount
        commandItem.DisplayName = "Display verbose output"
        commandItem.Switch = "/verbose"
        commandItem.SharedValuesGroupIndex = 66
        commandItem.InputControlType = InputControlTypeEnum.CheckBox 'CHECKBOX
        commandItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        commandItem.SyntaxPosition = 3
        ReDim Preserve CommandDataList.Item(itemCount)
        CommandDataList.Item(itemCount) = commandItem

        ' ******************** "/server:" *****************************
        commandItem = InitializeMyCommandItem()
        itemCount = itemCount + 1 ' 2
        currentSyntaxPosition = currentSyntaxPosition + 1
        commandItem.Index = itemCount
        commandItem.DisplayName = "server name "
        commandItem.Switch = "/server:"
        ' Unlike the other builders here, /server: comes third, after the two flags, so its Index
        ' is 2 rather than 0.
        commandItem.SharedValuesGroupIndex = 67
        commandItem.InputControlType = InputControlTypeEnum.TextBox 'TEXT
        commandItem.AutoQuote = True
        commandItem.ConcatenateTextValueToPrevText = True
        commandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        commandItem.SyntaxPosition = currentSyntaxPosition
        ReDim Preserve CommandDataList.Item(itemCount)
        CommandDataList.Item(itemCount) = commandItem

        ' ******************** "/devicetype:" *****************************
        commandItem = InitializeMyCommandItem()
        itemCount = itemCount + 1 ' 3
        currentSyntaxPosition = currentSyntaxPosition + 1
        commandItem.Index = itemCount
        commandItem.DisplayName = "Device Type"
        commandItem.Switch = "/devicetype:"
        commandItem.InputControlType = InputControlTypeEnum.TextAndComboBox 'COMBOBOX
        '
        commandItem.IsRequired = True
        ' The (True, True) call precedes the option list, and each SetComboBoxData then gets its
        ' index from a (False, False) call, in line order.
        IncrementComboIndex(True, True)
        SetComboBoxData(commandItem.ComboBoxItems, " return all devices in the database that have a status of pending", "pendingdevices", IncrementComboIndex(False, False))
        SetComboBoxData(commandItem.ComboBoxItems, " return all devices in the database that have a status of rejected", "rejecteddevices", IncrementComboIndex(False, False))
        SetComboBoxData(commandItem.ComboBoxItems, " return all devices in the database that have a status of approved", "approveddevices", IncrementComboIndex(False, False))
        '
        commandItem.ConcatenateTextValueToPrevText = True
        commandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        commandItem.SyntaxPosition = currentSyntaxPosition
        ReDim Preserve CommandDataList.Item(itemCount)
        CommandDataList.Item(itemCount) = commandItem

        '*********************** HELP Item *********************************
        Dim helpCommandItem As New alnerel.MyCommandItem
        ' Help is appended last with New instead of InitializeMyCommandItem, taking slot 4 and the
        ' local counter's next value.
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
