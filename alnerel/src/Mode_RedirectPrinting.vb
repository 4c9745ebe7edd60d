''' <summary>
''' Builds two required text items for redirect printing. The first is a parallel port number under
''' switch lpt with ":=" appended after its value. The second is a serial port number under switch
''' com. Both are appended in index order, with consecutive syntax positions taken from a local copy
''' of globalNextSyntaxPosition_.
''' </summary>
Module Mode_RedirectPrinting
    Function InitializeModeRedirectPrintingData() As MyCommandItemCollection
        Dim commandItems As MyCommandItemCollection
        commandItems.ExtractDataOfSelectedItemOnly = False
        commandItems.IsEndOfBranch = True
        commandItems.CurrentlySelectedItemIndex = -1

        Dim l As Integer = -1
        ' The shared counter takes one step here. The lpt item gets counter + 1 and the com item
        ' gets counter + 2.
        globalNextSyntaxPosition_ += 1

        Dim tempSyntaxPosition As Integer = globalNextSyntaxPosition_
        Dim modeRedirectPrintingItem1 As MyCommandItem = InitializeMyCommandItem()
        l += 1
        tempSyntaxPosition += 1
        modeRedirectPrintingItem1.Index = l
        modeRedirectPrintingItem1.DisplayName = "parallel port number"
        modeRedirectPrintingItem1.Switch = "lpt"
        ' The ":=" appendage sits after the lpt value. The com item below sets
        ' ConcatenateSwitchToPrevText as well, which this item does not.
        modeRedirectPrintingItem1.TextValueAppendage = ":="
        modeRedirectPrintingItem1.InputControlType = InputControlTypeEnum.TextBox
        modeRedirectPrintingItem1.IsRequired = True
        modeRedirectPrintingItem1.AutoQuote = True
        modeRedirectPrintingItem1.ConcatenateTextValueToPrevText = True
        modeRedirectPrintingItem1.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        modeRedirectPrintingItem1.SyntaxPosition = tempSyntaxPosition

        ReDim Preserve commandItems.Item(l)
        commandItems.Item(l) = modeRedirectPrintingItem1

        Dim modeRedirectPrintingItem2 As MyCommandItem = InitializeMyCommandItem()
        l += 1
        tempSyntaxPosition += 1
        modeRedirectPrintingItem2.Index = l
        modeRedirectPrintingItem2.DisplayName = "serial port number"
        modeRedirectPrintingItem2.Switch = "com"
        modeRedirectPrintingItem2.InputControlType = InputControlTypeEnum.TextBox
        modeRedirectPrintingItem2.IsRequired = True
        modeRedirectPrintingItem2.AutoQuote = True
        modeRedirectPrintingItem2.ConcatenateTextValueToPrevText = True
        modeRedirectPrintingItem2.ConcatenateSwitchToPrevText = True
        modeRedirectPrintingItem2.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        modeRedirectPrintingItem2.SyntaxPosition = tempSyntaxPosition

        ReDim Preserve commandItems.Item(l)
        commandItems.Item(l) = modeRedirectPrintingItem2

        ' Two items leave l at 1, so Count is 2.
        commandItems.Count = l + 1
        Return commandItems
    End Function
End Module
