''' <summary>
''' Builds the leaf option list for the initiator's remember choice. It holds two required text
''' boxes, a secret with the "secret=" switch and a target with the "target=" switch, both quoted
''' automatically and concatenated to the previous text. Entering with globalNextSyntaxPosition_ at
''' n leaves it at n + 1 and gives the items positions n + 2 and n + 3.
''' </summary>
Module DiskRAID_Chap_Initiator_Remember
    Public Function InitializeDiskRAIDChapInitiatorRememberData() As MyCommandItemCollection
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
            ' Only the local itemSyntaxPosition advances per item; the global stays at the base
            ' value raised on entry.
            itemSyntaxPosition += 1
            myCmdItem.index = count
            myCmdItem.displayName = "secret"
            myCmdItem.switch = "secret="
            myCmdItem.inputControlType = Declarations.InputControlTypeEnum.TextBox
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
            myCmdItem.displayName = "target"
            myCmdItem.switch = "target="
            myCmdItem.inputControlType = Declarations.InputControlTypeEnum.TextBox
            myCmdItem.isRequired = True
            myCmdItem.autoQuote = True
            myCmdItem.concatenateTextValueToPrevText = True
            myCmdItem.permanentBgColor = globalItemGroup_1_BackgroundColoR_
            myCmdItem.syntaxPosition = itemSyntaxPosition
            ReDim Preserve .item(count) 'check for uninitialized values
            .item(count) = myCmdItem
            ' .count is 2, one more than the index of the target item.
            .count = count + 1
        End With
        Return myCmdCol
    End Function
End Module
