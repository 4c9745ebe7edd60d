''' <summary>
''' Builds the two items for setting the console buffer size: a cols= and a lines= text field.
''' Neither is required, and both set ConcatenateTextValueToPrevText. Indexes run 0 and 1, and
''' syntax positions continue from a local copy of globalNextSyntaxPosition_.
''' </summary>
Module Mode_DisplayMode
    Function InitializeModeDisplayModeData() As MyCommandItemCollection
        Dim commandItems As MyCommandItemCollection
        commandItems.ExtractDataOfSelectedItemOnly = False
        commandItems.IsEndOfBranch = True
        commandItems.CurrentlySelectedItemIndex = -1

        Dim l As Integer = -1
        ' The shared counter takes one step per call. For example, 5 becomes 6, and the items get
        ' positions 7 and 8.
        globalNextSyntaxPosition_ += 1

        Dim tempSyntaxPosition As Integer = globalNextSyntaxPosition_
        Dim modeDisplayModeItem1 As MyCommandItem = InitializeMyCommandItem()
        l += 1
        tempSyntaxPosition += 1
        modeDisplayModeItem1.Index = l
        modeDisplayModeItem1.DisplayName = "number of columns in the command prompt screen buffer"
        modeDisplayModeItem1.Switch = "cols="
        modeDisplayModeItem1.InputControlType = InputControlTypeEnum.TextBox
        modeDisplayModeItem1.AutoQuote = True
        modeDisplayModeItem1.ConcatenateTextValueToPrevText = True
        modeDisplayModeItem1.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        modeDisplayModeItem1.SyntaxPosition = tempSyntaxPosition

        ReDim Preserve commandItems.Item(l)
        commandItems.Item(l) = modeDisplayModeItem1

        Dim modeDisplayModeItem2 As MyCommandItem = InitializeMyCommandItem()
        l += 1
        tempSyntaxPosition += 1
        modeDisplayModeItem2.Index = l
        modeDisplayModeItem2.DisplayName = "number of lines in the command prompt screen buffer"
        ' Apart from its name and switch, this item has the same settings as the cols= item.
        modeDisplayModeItem2.Switch = "lines="
        modeDisplayModeItem2.InputControlType = InputControlTypeEnum.TextBox
        modeDisplayModeItem2.AutoQuote = True
        modeDisplayModeItem2.ConcatenateTextValueToPrevText = True
        modeDisplayModeItem2.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        modeDisplayModeItem2.SyntaxPosition = tempSyntaxPosition

        ReDim Preserve commandItems.Item(l)
        commandItems.Item(l) = modeDisplayModeItem2

        ' l is 1 after two items, giving Count 2.
        commandItems.Count = l + 1
        Return commandItems
    End Function
End Module
