''' <summary>
''' Builds the option list for the strip-chart sub-command as a leaf collection. It holds a required
''' target computer, then refresh period, data-only, sample count, packet-info and IP-protocol
''' options. Items are appended in order with ReDim Preserve, and each gets the next syntax position
''' starting from 3. That places them after the sub-command switch at position 2 in the parent list.
''' The computer item comes from a shared initializer and is then adapted; the rest are created
''' fresh through InitializeMyCommandItem.
''' </summary>
Module W32Time_StripChart
    Public Function InitializeW32TimeStripChartData() As MyCommandItemCollection
        ' All options are collected together, there is no deeper level, and -1 marks no current
        ' selection.
        InitializeW32TimeStripChartData.ExtractDataOfSelectedItemOnly = False
        InitializeW32TimeStripChartData.IsEndOfBranch = True
        InitializeW32TimeStripChartData.CurrentlySelectedItemIndex = -1


        Dim myMyCommandItem As MyCommandItem

        Dim myCurrentItemIndex As Integer = -1
        Dim mySyntaxPosition As Integer = 2

        myCurrentItemIndex = myCurrentItemIndex + 1
        mySyntaxPosition = mySyntaxPosition + 1
        ReDim Preserve InitializeW32TimeStripChartData.Item(myCurrentItemIndex)
        ' The computer item comes whole from the shared initializer. Its Index and SyntaxPosition
        ' are then overwritten so they match this list (slot 0, position 3), and it is marked
        ' required here.
        InitializeW32TimeStripChartData.Item(myCurrentItemIndex) = _W32Time_computer_Shared_Switch.InitializeW32TimeComputerSharedSwitchData
        InitializeW32TimeStripChartData.Item(myCurrentItemIndex).Index = myCurrentItemIndex
        InitializeW32TimeStripChartData.Item(myCurrentItemIndex).SyntaxPosition = mySyntaxPosition
        InitializeW32TimeStripChartData.Item(myCurrentItemIndex).IsRequired = True

        myMyCommandItem = InitializeMyCommandItem()

        myCurrentItemIndex = myCurrentItemIndex + 1
        mySyntaxPosition = mySyntaxPosition + 1
        myMyCommandItem.Index = myCurrentItemIndex
        myMyCommandItem.DisplayName = "Refresh period (seconds)"
        myMyCommandItem.Switch = "/period:"
        myMyCommandItem.InputControlType = InputControlTypeEnum.Textbox
        ' The switch ends in ':' and ConcatenateTextValueToPrevText is set. /samples: and
        ' /ipprotocol: use the same pairing.
        myMyCommandItem.ConcatenateTextValueToPrevText = True
        myMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myMyCommandItem.SyntaxPosition = mySyntaxPosition
        ReDim Preserve InitializeW32TimeStripChartData.Item(myCurrentItemIndex)
        InitializeW32TimeStripChartData.Item(myCurrentItemIndex) = myMyCommandItem

        myMyCommandItem = InitializeMyCommandItem()

        myCurrentItemIndex = myCurrentItemIndex + 1
        mySyntaxPosition = mySyntaxPosition + 1
        myMyCommandItem.Index = myCurrentItemIndex
        myMyCommandItem.DisplayName = "Display data only"
        myMyCommandItem.Switch = "/dataonly"
        myMyCommandItem.InputControlType = InputControlTypeEnum.Checkbox
        myMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myMyCommandItem.SyntaxPosition = mySyntaxPosition
        ReDim Preserve InitializeW32TimeStripChartData.Item(myCurrentItemIndex)
        InitializeW32TimeStripChartData.Item(myCurrentItemIndex) = myMyCommandItem

        myMyCommandItem = InitializeMyCommandItem()

        myCurrentItemIndex = myCurrentItemIndex + 1
        mySyntaxPosition = mySyntaxPosition + 1
        myMyCommandItem.Index = myCurrentItemIndex
        myMyCommandItem.DisplayName = "Number of samples"
        myMyCommandItem.Switch = "/samples:"
        myMyCommandItem.InputControlType = InputControlTypeEnum.Textbox
        myMyCommandItem.ConcatenateTextValueToPrevText = True
        myMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myMyCommandItem.SyntaxPosition = mySyntaxPosition
        ReDim Preserve InitializeW32TimeStripChartData.Item(myCurrentItemIndex)
        InitializeW32TimeStripChartData.Item(myCurrentItemIndex) = myMyCommandItem

        myMyCommandItem = InitializeMyCommandItem()

        myCurrentItemIndex = myCurrentItemIndex + 1
        mySyntaxPosition = mySyntaxPosition + 1
        myMyCommandItem.Index = myCurrentItemIndex
        myMyCommandItem.DisplayName = "Print NTP packet response message"
        myMyCommandItem.Switch = "/packetinfo"
        myMyCommandItem.InputControlType = InputControlTypeEnum.Checkbox
        myMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myMyCommandItem.SyntaxPosition = mySyntaxPosition
        ReDim Preserve InitializeW32TimeStripChartData.Item(myCurrentItemIndex)
        InitializeW32TimeStripChartData.Item(myCurrentItemIndex) = myMyCommandItem

        myMyCommandItem = InitializeMyCommandItem()

        myCurrentItemIndex = myCurrentItemIndex + 1
        mySyntaxPosition = mySyntaxPosition + 1
        myMyCommandItem.Index = myCurrentItemIndex
        myMyCommandItem.DisplayName = "IP protocol"
        myMyCommandItem.Switch = "/ipprotocol:"
        myMyCommandItem.InputControlType = InputControlTypeEnum.Combobox
        myMyCommandItem.AutoQuote = True

        ' IncrementComboIndex is first called with True, True and its result is discarded. The
        ' next two calls with False, False supply the indices for the v4 and v6 entries, so this
        ' call has to run before them.
        IncrementComboIndex(True, True)
        ' Each entry passes a label and a value: v4 with 4, then v6 with 6.
        SetComboBoxData(myMyCommandItem.ComboBoxItems, "v4", "4", IncrementComboIndex(False, False))
        SetComboBoxData(myMyCommandItem.ComboBoxItems, "v6", "6", IncrementComboIndex(False, False))

        ' The protocol text is forced to the switch colour and joined to /ipprotocol:, with
        ' AutoQuote also on for this item.
        myMyCommandItem.ForceTextValueColorToSwitchColor = True
        myMyCommandItem.ConcatenateTextValueToPrevText = True
        myMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myMyCommandItem.SyntaxPosition = mySyntaxPosition
        ReDim Preserve InitializeW32TimeStripChartData.Item(myCurrentItemIndex)
        InitializeW32TimeStripChartData.Item(myCurrentItemIndex) = myMyCommandItem

        ' Count is 6, for indices 0 to 5, and syntax positions ran from 3 to 8.
        InitializeW32TimeStripChartData.Count = myCurrentItemIndex + 1

    End Function


End Module
