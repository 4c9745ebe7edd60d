''' <summary>
''' Builds the item collection for the serial-port form and returns it to the caller. Twelve blocks
''' run in a fixed order: each gets a fresh item from InitializeMyCommandItem, takes the next index
''' and syntax position, sets its switch, control type and flags, and is appended to the Item array
''' by growing it one slot. Value lists come either from SetComboBoxData, with IncrementComboIndex
''' supplying each entry's index, or from the shared onOffCombO_ list. The code here assigns to one
''' shared value, globalNextSyntaxPosition_, once on entry, and only reads onOffCombO_.
''' </summary>
Module Mode_SerialPortConfig
    ''' <summary>
    ''' Builds twelve serial-port items: a required COM port number followed by eleven optional
    ''' settings, each with its own switch. None excludes another. Count ends as 12.
    ''' </summary>
    Function InitializeModeSerialPortConfigData() As MyCommandItemCollection
        ' Item is never sized up front. Each block grows it by one slot, so after the last block
        ' it holds twelve items at indexes 0 through 11.
        Dim commandItems As MyCommandItemCollection
        ' These three flags take the same values as in every other builder shown alongside this
        ' one, so this collection starts out like theirs.
        commandItems.ExtractDataOfSelectedItemOnly = False
        commandItems.IsEndOfBranch = True
        ' -1 lies outside the indexes 0 through 11 that the blocks assign, so on return this index
        ' names none of the items.
        commandItems.CurrentlySelectedItemIndex = -1

        ' Starting at -1 lets each block raise l before using it, so the first item gets index 0
        ' and the twelfth leaves l at 11.
        Dim l As Integer = -1
        ' The counter is advanced once per call. Items take consecutive positions from a local
        ' copy. With the counter at 20, they get 22 through 33 and the counter is left at 21.
        globalNextSyntaxPosition_ += 1

        ' Only this local copy moves per item. The shared counter keeps the value it reached after
        ' the single increment above.
        Dim tempSyntaxPosition As Integer = globalNextSyntaxPosition_
        ' Any field this block does not set keeps the value InitializeMyCommandItem returns for
        ' it.
        Dim modeSerialPortConfigItem1 As MyCommandItem = InitializeMyCommandItem()
        ' Both counters rise before they are read. In this block l becomes 0, and
        ' tempSyntaxPosition becomes two past the shared counter's value on entry.
        l += 1
        tempSyntaxPosition += 1
        modeSerialPortConfigItem1.Index = l
        modeSerialPortConfigItem1.DisplayName = "COM port number"
        ' Every other switch in this builder ends in "=", but this one does not. The trailing text
        ' for the value comes from TextValueAppendage instead.
        modeSerialPortConfigItem1.Switch = "com"
        ' This is the only item here with a TextValueAppendage and the only required one.
        modeSerialPortConfigItem1.TextValueAppendage = ":"
        modeSerialPortConfigItem1.InputControlType = InputControlTypeEnum.TextBox
        modeSerialPortConfigItem1.IsRequired = True
        ' Seven items set AutoQuote: this one, baud=, parity=, data=, stop=, dtr= and rts=. The
        ' five that take onOffCombO_ keep whatever InitializeMyCommandItem gave them.
        modeSerialPortConfigItem1.AutoQuote = True
        ' Set on all twelve items in this builder.
        modeSerialPortConfigItem1.ConcatenateTextValueToPrevText = True
        ' All twelve items use globalItemGroup_1_BackgroundColoR_. Unlike the transaction-manager
        ' builder, this collection has no help item and never uses globalHelpItemBackgroundColoR_.
        modeSerialPortConfigItem1.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' Index and SyntaxPosition follow block order. Moving a block renumbers both, for it
        ' and for every block after it.
        modeSerialPortConfigItem1.SyntaxPosition = tempSyntaxPosition

        ' ReDim Preserve adds one slot per item and keeps the earlier ones, so the array
        ' position always equals Index.
        ReDim Preserve commandItems.Item(l)
        commandItems.Item(l) = modeSerialPortConfigItem1

        Dim modeSerialPortConfigItem2 As MyCommandItem = InitializeMyCommandItem()
        l += 1
        tempSyntaxPosition += 1
        modeSerialPortConfigItem2.Index = l
        modeSerialPortConfigItem2.DisplayName = "baud rate (bits per second)"
        modeSerialPortConfigItem2.Switch = "baud="
        ' Type 5 is used on every item here that has combo entries. The free-text items use 1.
        modeSerialPortConfigItem2.InputControlType = InputControlTypeEnum.TextAndComboBox
        modeSerialPortConfigItem2.AutoQuote = True
        ' Called once before this list's entries, as before every list built with
        ' SetComboBoxData. Items that take onOffCombO_ skip it.
        IncrementComboIndex(True, True)
        ' Each entry pairs a label with a two-character value. The value is what follows
        ' baud=, for example "96" for the 9600 entry and "19" for the 19,200 entry.
        SetComboBoxData(modeSerialPortConfigItem2.ComboBoxItems, "110 bits per second", "11", IncrementComboIndex(False, False))
        ' There are nine entries, from 110 up to 19,200. Each value is the first two digits of its
        ' rate, so 150 gives "15", 1200 gives "12" and 4800 gives "48".
        SetComboBoxData(modeSerialPortConfigItem2.ComboBoxItems, "150 bits per second", "15", IncrementComboIndex(False, False))
        SetComboBoxData(modeSerialPortConfigItem2.ComboBoxItems, "300 bits per second", "30", IncrementComboIndex(False, False))
        SetComboBoxData(modeSerialPortConfigItem2.ComboBoxItems, "600 bits per second ", "60", IncrementComboIndex(False, False))
        SetComboBoxData(modeSerialPortConfigItem2.ComboBoxItems, "1200 bits per second ", "12", IncrementComboIndex(False, False))
        SetComboBoxData(modeSerialPortConfigItem2.ComboBoxItems, "2400 bits per second ", "24", IncrementComboIndex(False, False))
        SetComboBoxData(modeSerialPortConfigItem2.ComboBoxItems, "4800 bits per second ", "48", IncrementComboIndex(False, False))
        SetComboBoxData(modeSerialPortConfigItem2.ComboBoxItems, "9600 bits per second", "96", IncrementComboIndex(False, False))
        SetComboBoxData(modeSerialPortConfigItem2.ComboBoxItems, "19,200 bits per second", "19", IncrementComboIndex(False, False))
        modeSerialPortConfigItem2.ConcatenateTextValueToPrevText = True
        modeSerialPortConfigItem2.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' This position is one past the COM item's. With the shared counter at 20 on entry, this
        ' item gets 23.
        modeSerialPortConfigItem2.SyntaxPosition = tempSyntaxPosition

        ReDim Preserve commandItems.Item(l)
        ' After this assignment Item has two slots, 0 and 1, and l is 1.
        commandItems.Item(l) = modeSerialPortConfigItem2

        Dim modeSerialPortConfigItem3 As MyCommandItem = InitializeMyCommandItem()
        l += 1
        tempSyntaxPosition += 1
        modeSerialPortConfigItem3.Index = l
        modeSerialPortConfigItem3.DisplayName = "parity"
        modeSerialPortConfigItem3.Switch = "parity="
        modeSerialPortConfigItem3.InputControlType = InputControlTypeEnum.TextAndComboBox
        modeSerialPortConfigItem3.AutoQuote = True
        ' Every list built in this builder gets this call first: baud=, parity=, dtr= and rts=,
        ' four calls in all.
        IncrementComboIndex(True, True)
        ' Values are single letters, for example "n" for none.
        SetComboBoxData(modeSerialPortConfigItem3.ComboBoxItems, "none", "n", IncrementComboIndex(False, False))
        SetComboBoxData(modeSerialPortConfigItem3.ComboBoxItems, "even", "e", IncrementComboIndex(False, False))
        SetComboBoxData(modeSerialPortConfigItem3.ComboBoxItems, "odd", "o", IncrementComboIndex(False, False))
        SetComboBoxData(modeSerialPortConfigItem3.ComboBoxItems, "mark", "m", IncrementComboIndex(False, False))
        ' There are five parity entries in all: none, even, odd, mark and space. Each one is
        ' stored as its first letter.
        SetComboBoxData(modeSerialPortConfigItem3.ComboBoxItems, "space", "s", IncrementComboIndex(False, False))
        modeSerialPortConfigItem3.ConcatenateTextValueToPrevText = True
        modeSerialPortConfigItem3.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        modeSerialPortConfigItem3.SyntaxPosition = tempSyntaxPosition

        ReDim Preserve commandItems.Item(l)
        commandItems.Item(l) = modeSerialPortConfigItem3

        Dim modeSerialPortConfigItem4 As MyCommandItem = InitializeMyCommandItem()
        l += 1
        tempSyntaxPosition += 1
        modeSerialPortConfigItem4.Index = l
        ' Like stop= below, this is free text with no list. No range limits the input here.
        modeSerialPortConfigItem4.DisplayName = "data bits in a character"
        modeSerialPortConfigItem4.Switch = "data="
        ' This item and stop= are the only ones after the COM port that use TextBox rather than
        ' TextAndComboBox.
        modeSerialPortConfigItem4.InputControlType = InputControlTypeEnum.TextBox
        modeSerialPortConfigItem4.AutoQuote = True
        modeSerialPortConfigItem4.ConcatenateTextValueToPrevText = True
        modeSerialPortConfigItem4.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        modeSerialPortConfigItem4.SyntaxPosition = tempSyntaxPosition

        ReDim Preserve commandItems.Item(l)
        commandItems.Item(l) = modeSerialPortConfigItem4

        Dim modeSerialPortConfigItem5 As MyCommandItem = InitializeMyCommandItem()
        l += 1
        tempSyntaxPosition += 1
        modeSerialPortConfigItem5.Index = l
        modeSerialPortConfigItem5.DisplayName = "stop bits that define the end of a character"
        modeSerialPortConfigItem5.Switch = "stop="
        modeSerialPortConfigItem5.InputControlType = InputControlTypeEnum.TextBox
        modeSerialPortConfigItem5.AutoQuote = True
        modeSerialPortConfigItem5.ConcatenateTextValueToPrevText = True
        modeSerialPortConfigItem5.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        modeSerialPortConfigItem5.SyntaxPosition = tempSyntaxPosition

        ReDim Preserve commandItems.Item(l)
        commandItems.Item(l) = modeSerialPortConfigItem5

        Dim modeSerialPortConfigItem6 As MyCommandItem = InitializeMyCommandItem()
        l += 1
        tempSyntaxPosition += 1
        modeSerialPortConfigItem6.Index = l
        modeSerialPortConfigItem6.DisplayName = "time-out processing"
        modeSerialPortConfigItem6.Switch = "to="
        modeSerialPortConfigItem6.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' Assigns the shared onOffCombO_ list instead of building one, and leaves AutoQuote
        ' unset, unlike the items with their own lists. The same holds for xon=, odsr=, octs=
        ' and idsr=.
        modeSerialPortConfigItem6.ComboBoxItems = onOffCombO_
        modeSerialPortConfigItem6.ConcatenateTextValueToPrevText = True
        modeSerialPortConfigItem6.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        modeSerialPortConfigItem6.SyntaxPosition = tempSyntaxPosition

        ReDim Preserve commandItems.Item(l)
        commandItems.Item(l) = modeSerialPortConfigItem6

        Dim modeSerialPortConfigItem7 As MyCommandItem = InitializeMyCommandItem()
        l += 1
        tempSyntaxPosition += 1
        modeSerialPortConfigItem7.Index = l
        modeSerialPortConfigItem7.DisplayName = "xon/xoff protocol for data-flow control "
        modeSerialPortConfigItem7.Switch = "xon="
        modeSerialPortConfigItem7.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' This is the second of the five items given onOffCombO_: to=, xon=, odsr=, octs= and
        ' idsr=. None of them calls IncrementComboIndex or SetComboBoxData.
        modeSerialPortConfigItem7.ComboBoxItems = onOffCombO_
        modeSerialPortConfigItem7.ConcatenateTextValueToPrevText = True
        modeSerialPortConfigItem7.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        modeSerialPortConfigItem7.SyntaxPosition = tempSyntaxPosition

        ReDim Preserve commandItems.Item(l)
        commandItems.Item(l) = modeSerialPortConfigItem7

        Dim modeSerialPortConfigItem8 As MyCommandItem = InitializeMyCommandItem()
        l += 1
        tempSyntaxPosition += 1
        modeSerialPortConfigItem8.Index = l
        modeSerialPortConfigItem8.DisplayName = "Data Set Ready (DSR) circuit output hand shaking "
        ' This label and the label of idsr= at the end both name the DSR circuit. The two switches
        ' differ only in their first letter.
        modeSerialPortConfigItem8.Switch = "odsr="
        modeSerialPortConfigItem8.InputControlType = InputControlTypeEnum.TextAndComboBox
        modeSerialPortConfigItem8.ComboBoxItems = onOffCombO_
        modeSerialPortConfigItem8.ConcatenateTextValueToPrevText = True
        modeSerialPortConfigItem8.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        modeSerialPortConfigItem8.SyntaxPosition = tempSyntaxPosition

        ReDim Preserve commandItems.Item(l)
        commandItems.Item(l) = modeSerialPortConfigItem8

        Dim modeSerialPortConfigItem9 As MyCommandItem = InitializeMyCommandItem()
        l += 1
        tempSyntaxPosition += 1
        modeSerialPortConfigItem9.Index = l
        modeSerialPortConfigItem9.DisplayName = "Clear To Send (CTS) circuit output hand shaking"
        ' This is the fourth onOffCombO_ item. Its index, 8, and its position come from where its
        ' block sits, not from its switch.
        modeSerialPortConfigItem9.Switch = "octs="
        modeSerialPortConfigItem9.InputControlType = InputControlTypeEnum.TextAndComboBox
        modeSerialPortConfigItem9.ComboBoxItems = onOffCombO_
        modeSerialPortConfigItem9.ConcatenateTextValueToPrevText = True
        modeSerialPortConfigItem9.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        modeSerialPortConfigItem9.SyntaxPosition = tempSyntaxPosition

        ReDim Preserve commandItems.Item(l)
        commandItems.Item(l) = modeSerialPortConfigItem9

        Dim modeSerialPortConfigItem10 As MyCommandItem = InitializeMyCommandItem()
        l += 1
        tempSyntaxPosition += 1
        modeSerialPortConfigItem10.Index = l
        modeSerialPortConfigItem10.DisplayName = "Data Terminal Ready (DTR) circuit"
        modeSerialPortConfigItem10.Switch = "dtr="
        modeSerialPortConfigItem10.InputControlType = InputControlTypeEnum.TextAndComboBox
        modeSerialPortConfigItem10.AutoQuote = True
        ' Builds its own list with on, off and "hs". rts= below adds "tg" as a fourth value.
        ' Both set AutoQuote, unlike the items that use onOffCombO_.
        IncrementComboIndex(True, True)
        SetComboBoxData(modeSerialPortConfigItem10.ComboBoxItems, "on", "on", IncrementComboIndex(False, False))
        SetComboBoxData(modeSerialPortConfigItem10.ComboBoxItems, "off", "off", IncrementComboIndex(False, False))
        ' "handshake" is the one entry in this list whose label differs from its value. "hs" is
        ' what is stored.
        SetComboBoxData(modeSerialPortConfigItem10.ComboBoxItems, "handshake", "hs", IncrementComboIndex(False, False))
        modeSerialPortConfigItem10.ConcatenateTextValueToPrevText = True
        modeSerialPortConfigItem10.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' With the shared counter at 20 on entry, this tenth item gets position 31 and index 9.
        modeSerialPortConfigItem10.SyntaxPosition = tempSyntaxPosition

        ReDim Preserve commandItems.Item(l)
        commandItems.Item(l) = modeSerialPortConfigItem10

        Dim modeSerialPortConfigItem11 As MyCommandItem = InitializeMyCommandItem()
        l += 1
        tempSyntaxPosition += 1
        modeSerialPortConfigItem11.Index = l
        modeSerialPortConfigItem11.DisplayName = "Request To Send (RTS) circuit "
        modeSerialPortConfigItem11.Switch = "rts="
        modeSerialPortConfigItem11.InputControlType = InputControlTypeEnum.TextAndComboBox
        modeSerialPortConfigItem11.AutoQuote = True
        IncrementComboIndex(True, True)
        ' The on, off and hs entries come in the same order as in the dtr= list, and toggle is
        ' added after them.
        SetComboBoxData(modeSerialPortConfigItem11.ComboBoxItems, "on", "on", IncrementComboIndex(False, False))
        SetComboBoxData(modeSerialPortConfigItem11.ComboBoxItems, "off", "off", IncrementComboIndex(False, False))
        SetComboBoxData(modeSerialPortConfigItem11.ComboBoxItems, "handshake", "hs", IncrementComboIndex(False, False))
        SetComboBoxData(modeSerialPortConfigItem11.ComboBoxItems, "toggle", "tg", IncrementComboIndex(False, False))
        modeSerialPortConfigItem11.ConcatenateTextValueToPrevText = True
        modeSerialPortConfigItem11.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        modeSerialPortConfigItem11.SyntaxPosition = tempSyntaxPosition

        ReDim Preserve commandItems.Item(l)
        commandItems.Item(l) = modeSerialPortConfigItem11

        Dim modeSerialPortConfigItem12 As MyCommandItem = InitializeMyCommandItem()
        l += 1
        tempSyntaxPosition += 1
        modeSerialPortConfigItem12.Index = l
        ' This is the last block. l ends at 11, and with the shared counter at 20 on entry,
        ' tempSyntaxPosition ends at 33.
        modeSerialPortConfigItem12.DisplayName = "DSR circuit sensitivity"
        modeSerialPortConfigItem12.Switch = "idsr="
        modeSerialPortConfigItem12.InputControlType = InputControlTypeEnum.TextAndComboBox
        modeSerialPortConfigItem12.ComboBoxItems = onOffCombO_
        modeSerialPortConfigItem12.ConcatenateTextValueToPrevText = True
        modeSerialPortConfigItem12.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        modeSerialPortConfigItem12.SyntaxPosition = tempSyntaxPosition

        ReDim Preserve commandItems.Item(l)
        commandItems.Item(l) = modeSerialPortConfigItem12

        ' Twelve items leave l at 11, so Count is 12.
        commandItems.Count = l + 1
        ' The returned collection has Count 12, an Item array of twelve slots, the flags set at
        ' the start, and CurrentlySelectedItemIndex still at -1.
        Return commandItems
    End Function
End Module
