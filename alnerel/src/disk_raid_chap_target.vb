''' <summary>
''' Builds the two leaf option lists used by the CHAP target branch, one for its remember choice and
''' one for its set choice. Each holds a secret text box with the "secret=" switch and an
''' initiator-name text box with the "initiator=" switch, both quoted automatically and concatenated
''' to the previous text. The lists differ in one respect. The remember list marks the initiator
''' name required, while the set list leaves that flag as InitializeMyCommandItem returns it. Each
''' function raises globalNextSyntaxPosition_ by one and numbers its two items from that base.
''' </summary>
Module DiskRAID_Chap_Target_Remember
    Public Function InitializeDiskRAIDChapTargetRememberData() As MyCommandItemCollection
        Dim myCmdCol As New MyCommandItemCollection
        Dim myCmdItem As New MyCommandItem
        With myCmdCol
            .extractDataOfSelectedItemOnly = False
            .isEndOfBranch = True
            .currentlySelectedItemIndex = -1
            Dim count As Integer = -1
            ' Because the branch resets the global before each child, this function and
            ' InitializeDiskRAIDChapTargetSetData see the same starting value and give their items
            ' the same positions.
            globalNextSyntaxPosition_ += 1
            Dim itemSyntaxPosition As Integer = globalNextSyntaxPosition_
            myCmdItem = InitializeMyCommandItem()
            count += 1
            itemSyntaxPosition += 1
            myCmdItem.index = count
            myCmdItem.displayName = "secret"
            myCmdItem.switch = "secret="
            myCmdItem.inputControlType = Declarations.InputControlTypeEnum.TextBox
            ' The secret is required in both target lists.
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
            myCmdItem.displayName = "initiator name"
            myCmdItem.switch = "initiator="
            myCmdItem.inputControlType = Declarations.InputControlTypeEnum.TextBox
            ' The remember list marks the initiator name required; the set list below does not set
            ' this flag.
            myCmdItem.isRequired = True
            myCmdItem.autoQuote = True
            myCmdItem.concatenateTextValueToPrevText = True
            myCmdItem.permanentBgColor = globalItemGroup_1_BackgroundColoR_
            myCmdItem.syntaxPosition = itemSyntaxPosition
            ReDim Preserve .item(count) 'check for uninitialized values
            .item(count) = myCmdItem
            .count = count + 1
        End With
        Return myCmdCol
    End Function
End Module
''' <summary>
''' Leaf list for the target's set choice, built after the global reset in DiskRAID_Chap_Target.
''' </summary>
Module DiskRAID_Chap_Target_Set
    Public Function InitializeDiskRAIDChapTargetSetData() As MyCommandItemCollection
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
            myCmdItem.displayName = "initiator name"
            myCmdItem.switch = "initiator="
            ' Unlike the remember list, this item does not set isRequired, so it keeps whatever
            ' value InitializeMyCommandItem gave it.
            myCmdItem.inputControlType = Declarations.InputControlTypeEnum.TextBox
            myCmdItem.autoQuote = True
            myCmdItem.concatenateTextValueToPrevText = True
            myCmdItem.permanentBgColor = globalItemGroup_1_BackgroundColoR_
            myCmdItem.syntaxPosition = itemSyntaxPosition
            ReDim Preserve .item(count) 'check for uninitialized values
            .item(count) = myCmdItem
            ' .count is 2, and the item at index 1 sits two positions above the base raised on
            ' entry.
            .count = count + 1
        End With
        Return myCmdCol
    End Function
End Module
