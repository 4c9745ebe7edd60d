''' <summary>
''' Builds the leaf option list for a DiskRAID break command: a plex-number text box with the
''' "plex=" switch and a checkbox with the "noerr" switch. Both items come from
''' InitializeMyCommandItem and get indexes 0 and 1. They take syntax positions two and three above
''' the globalNextSyntaxPosition_ value found on entry, which the function raises by one.
''' </summary>
Module DiskRAID_Break
    Public Function InitializeDiskRAIDBreakData() As MyCommandItemCollection
        Dim myCmdCol As New MyCommandItemCollection
        Dim myCmdItem As New MyCommandItem
        With myCmdCol
            .extractDataOfSelectedItemOnly = False
            .isEndOfBranch = True
            .currentlySelectedItemIndex = -1
            Dim count As Integer = -1
            globalNextSyntaxPosition_ += 1
            Dim itemSyntaxPosition As Integer = globalNextSyntaxPosition_
            myCmdItem = InitializeMyCommandItem()
            count += 1
            itemSyntaxPosition += 1
            myCmdItem.index = count
            myCmdItem.displayName = "plex number"
            myCmdItem.switch = "plex="
            myCmdItem.inputControlType = Declarations.InputControlTypeEnum.TextBox
            ' The plex item is the only one here marked required, quoted automatically and
            ' concatenated to the previous text; the checkbox sets none of these.
            myCmdItem.isRequired = True
            myCmdItem.autoQuote = True
            myCmdItem.concatenateTextValueToPrevText = True
            myCmdItem.permanentBgColor = globalItemGroup_1_BackgroundColoR_
            myCmdItem.syntaxPosition = itemSyntaxPosition
            ReDim Preserve .item(count) 'check for uninitialized values
            .item(count) = myCmdItem
            myCmdItem = InitializeMyCommandItem()
            count += 1
            itemSyntaxPosition += 1
            myCmdItem.index = count
            myCmdItem.displayName = "ignore errors"
            myCmdItem.switch = "noerr"
            myCmdItem.inputControlType = Declarations.InputControlTypeEnum.CheckBox
            myCmdItem.permanentBgColor = globalItemGroup_1_BackgroundColoR_
            myCmdItem.syntaxPosition = itemSyntaxPosition
            ReDim Preserve .item(count) 'check for uninitialized values
            .item(count) = myCmdItem
            ' .count becomes 2, one more than the last index.
            .count = count + 1
        End With
        Return myCmdCol
    End Function
End Module
