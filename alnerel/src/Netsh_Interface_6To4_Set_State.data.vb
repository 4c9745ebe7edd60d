''' <summary>
''' Builds the end-of-branch parameter list for the 6to4 set state command: a required state choice,
''' a required undoonstop choice and a help item. Unlike the HTTPS tunnel lists, it sizes each combo
''' array by hand with ReDim and an explicit Count. It then fills the slots with
''' IncrementComboIndex(False, True), one call per field. The two parameter items name each other's
''' switch in DependencyPolicies, linking them both ways.
''' </summary>
Module Netsh_Interface_6To4_Set_State
    ' Uses: Declarations.Functions

    Public Function InitializeNetshInterface6To4SetStateData() As MyCommandItemCollection

        Dim cmdItem As New MyCommandItem()
        Dim cmdColTmp As New MyCommandItemCollection
        cmdColTmp.ExtractDataOfSelectedItemOnly = False
        cmdColTmp.IsEndOfBranch = True

        'same as per command item number of below field
        cmdColTmp.CurrentlySelectedItemIndex = -1

        Dim commandItemCnt As Integer = -1
        ' Five matches the parent set menu's position; pre-incrementing puts state at 6,
        ' undoonstop at 7 and help at 8.
        Dim syntaxPosCnt As Integer = 5

        cmdItem = InitializeMyCommandItem()
        commandItemCnt += 1
        syntaxPosCnt += 1

        cmdItem.Index = commandItemCnt
        cmdItem.DisplayName = "Enabled State"
        cmdItem.Switch = "state="
        ' This policy names undoonstop=, the next item's switch, and that item's policy names
        ' state= in return.
        cmdItem.DependencyPolicies = "undoonstop=^14~0"
        cmdItem.InputControlType = InputControlTypeEnum.TextAndComboBox ' ChoiceBox type
        cmdItem.IsRequired = True

        'Initialize Choice box Data
        ReDim cmdItem.ComboBoxItems.Item(3)
        ' ReDim Item(3) gives slots 0 to 3, so Count is 4 to match the four pairs below; changing
        ' the number of entries means changing both numbers.
        cmdItem.ComboBoxItems.Count = 4
        IncrementComboIndex(True, True)
        ' Each line makes its own IncrementComboIndex(False, True) call, eight calls for four
        ' entries; keep the lines in DisplayName-then-Switch pairs when editing.
        cmdItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Enabled"
        cmdItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "enabled"
        cmdItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Disabled"
        cmdItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "disabled"
        cmdItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Automatic"
        cmdItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "automatic"
        cmdItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Default"
        cmdItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "default"

        cmdItem.ConcatenateTextValueToPrevText = True
        cmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        cmdItem.SyntaxPosition = syntaxPosCnt

        ReDim Preserve cmdColTmp.Item(commandItemCnt)
        cmdColTmp.Item(commandItemCnt) = cmdItem

        cmdItem = InitializeMyCommandItem()
        commandItemCnt += 1
        syntaxPosCnt += 1

        cmdItem.Index = commandItemCnt
        cmdItem.DisplayName = "Disable On Service Stop"
        cmdItem.Switch = "undoonstop="
        cmdItem.DependencyPolicies = "state=^14~0"
        cmdItem.InputControlType = InputControlTypeEnum.TextAndComboBox ' ChoiceBox type
        cmdItem.IsRequired = True

        'Initialize Choice box Data
        ReDim cmdItem.ComboBoxItems.Item(2)
        ' Item(2) gives slots 0 to 2, matching Count 3 and the three pairs enabled, disabled and
        ' default.
        cmdItem.ComboBoxItems.Count = 3
        IncrementComboIndex(True, True)
        cmdItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Enabled"
        cmdItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "enabled"
        cmdItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Disabled"
        cmdItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "disabled"
        cmdItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Default"
        cmdItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "default"

        cmdItem.ConcatenateTextValueToPrevText = True
        cmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        cmdItem.SyntaxPosition = syntaxPosCnt

        ReDim Preserve cmdColTmp.Item(commandItemCnt)
        cmdColTmp.Item(commandItemCnt) = cmdItem

        'FOR HELP
        cmdItem = New MyCommandItem()
        ' Help uses New MyCommandItem() rather than InitializeMyCommandItem() and lands at index
        ' 2, position 8.
        commandItemCnt += 1
        syntaxPosCnt += 1

        cmdItem.Index = commandItemCnt
        cmdItem.DisplayName = "Help"
        cmdItem.Switch = "?"
        cmdItem.ExecuteOnDBLClick = True
        cmdItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        cmdItem.IsHelpItem = True 'Identify this item as help item
        cmdItem.SyntaxPosition = syntaxPosCnt

        ReDim Preserve cmdColTmp.Item(commandItemCnt)
        cmdColTmp.Item(commandItemCnt) = cmdItem

        ' Three items, indexes 0 to 2, give Count 3.
        cmdColTmp.Count = commandItemCnt + 1
        Return cmdColTmp

    End Function

End Module
