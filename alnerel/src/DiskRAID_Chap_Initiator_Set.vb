''' <summary>
''' Builds the leaf option list for setting a CHAP initiator secret as a fresh local collection and
''' returns it. Two auto-quoted text entries are appended one at a time: a required secret and an
''' optional target. Each has a switch ending in = and concatenateTextValueToPrevText set. Syntax
''' positions continue from the shared globalNextSyntaxPosition_, which is raised once on entry.
''' </summary>
Module DiskRAID_Chap_Initiator_Set
    ''' <summary>
    ''' Leaf for set. Only the secret is required.
    ''' </summary>
    Public Function InitializeDiskRAIDChapInitiatorSetData() As MyCommandItemCollection
        Dim myCmdCol As New MyCommandItemCollection
        Dim myCmdItem As New MyCommandItem
        With myCmdCol
            .extractDataOfSelectedItemOnly = False
            .isEndOfBranch = True
            .currentlySelectedItemIndex = -1
            Dim count As Integer = -1
            ' The shared counter goes up by one, but the item positions run one and two past it:
            ' with 10 on entry it becomes 11, and the items get 12 and 13.
            globalNextSyntaxPosition_ += 1
            Dim itemSyntaxPosition As Integer = globalNextSyntaxPosition_
            myCmdItem = InitializeMyCommandItem()
            count += 1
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
            ' isRequired is not set for the target, so it may be left empty. In remember, by
            ' contrast, the target is required.
            myCmdItem.displayName = "target"
            myCmdItem.switch = "target="
            myCmdItem.inputControlType = Declarations.InputControlTypeEnum.TextBox
            myCmdItem.autoQuote = True
            myCmdItem.concatenateTextValueToPrevText = True
            myCmdItem.permanentBgColor = globalItemGroup_1_BackgroundColoR_
            myCmdItem.syntaxPosition = itemSyntaxPosition
            ReDim Preserve .item(count) 'check for uninitialized values
            .item(count) = myCmdItem
            ' count ends at 1 after two items, so Count becomes 2.
            .count = count + 1
        End With
        Return myCmdCol
    End Function
End Module
