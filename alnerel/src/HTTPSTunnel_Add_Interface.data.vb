''' <summary>
''' Builds the end-of-branch parameter list for the HTTPS tunnel "add interface" command: type, url,
''' state and authmode items, then a help item. Each item is made the same way. A fresh item is
''' taken, the index and syntax-position counters both advance, the fields are filled, and the Item
''' array grows by one with ReDim Preserve to hold the item at the new index. Because the counters
''' move together, item n sits at index n and syntax position 5 + n. Count is derived from the last
''' index.
''' </summary>
Module HTTPSTunnel_Add_Interface
    ' Uses: Declarations.Functions

    Public Function InitializeNetshInterfaceHTTPSTunnelAddInterfaceData() As MyCommandItemCollection

        Dim cmdItem As New MyCommandItem()
        Dim cmdColTmp As New MyCommandItemCollection
        ' Branch menus set this to True, but this leaf list sets it False and flags IsEndOfBranch.
        cmdColTmp.ExtractDataOfSelectedItemOnly = False
        cmdColTmp.IsEndOfBranch = True

        'same as per command item number of below field
        cmdColTmp.CurrentlySelectedItemIndex = -1

        ' Both counters are pre-incremented before each item, so starting at -1 and 4 gives the
        ' first item index 0 and syntax position 5.
        Dim commandItemCnt As Integer = -1
        Dim syntaxPosCnt As Integer = 4

        ' Each parameter starts from InitializeMyCommandItem's defaults, not from the previous
        ' item's values.
        cmdItem = InitializeMyCommandItem()
        commandItemCnt += 1
        syntaxPosCnt += 1

        cmdItem.DisplayName = "Type"
        cmdItem.Switch = "type="
        cmdItem.Index = commandItemCnt
        cmdItem.InputControlType = InputControlTypeEnum.TextAndComboBox ' ChoiceBox type
        cmdItem.IsRequired = True

        'Initialize Choice box Data
        IncrementComboIndex(True, True)
        ' Each SetComboBoxData call adds one display/switch pair, taking its slot from
        ' IncrementComboIndex(False, False) after the (True, True) call above.
        SetComboBoxData(cmdItem.ComboBoxItems, "Client", "client", IncrementComboIndex(False, False))
        SetComboBoxData(cmdItem.ComboBoxItems, "Server", "server", IncrementComboIndex(False, False))

        cmdItem.ConcatenateTextValueToPrevText = True
        cmdItem.SyntaxPosition = syntaxPosCnt
        cmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        ' ReDim Preserve grows the array to commandItemCnt + 1 slots and keeps the items already
        ' stored.
        ReDim Preserve cmdColTmp.Item(commandItemCnt)
        cmdColTmp.Item(commandItemCnt) = cmdItem

        cmdItem = InitializeMyCommandItem()
        commandItemCnt += 1
        syntaxPosCnt += 1

        cmdItem.DisplayName = "URL"
        cmdItem.Switch = "url="
        cmdItem.Index = commandItemCnt
        cmdItem.InputControlType = InputControlTypeEnum.TextBox ' TextBox type
        ' Only type and url set IsRequired; state and authmode leave it untouched.
        cmdItem.IsRequired = True
        cmdItem.ConcatenateTextValueToPrevText = True
        cmdItem.SyntaxPosition = syntaxPosCnt
        cmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        ReDim Preserve cmdColTmp.Item(commandItemCnt)
        cmdColTmp.Item(commandItemCnt) = cmdItem

        cmdItem = InitializeMyCommandItem()
        commandItemCnt += 1
        syntaxPosCnt += 1

        cmdItem.DisplayName = "state"
        cmdItem.Switch = "state="
        cmdItem.Index = commandItemCnt
        cmdItem.InputControlType = InputControlTypeEnum.TextAndComboBox ' ChoiceBox type

        'Initialize Choice box Data
        IncrementComboIndex(True, True)
        SetComboBoxData(cmdItem.ComboBoxItems, "Default", "default", IncrementComboIndex(False, False))
        SetComboBoxData(cmdItem.ComboBoxItems, "Enabled", "enabled", IncrementComboIndex(False, False))
        SetComboBoxData(cmdItem.ComboBoxItems, "Disabled", "disabled", IncrementComboIndex(False, False))

        cmdItem.ConcatenateTextValueToPrevText = True
        cmdItem.SyntaxPosition = syntaxPosCnt
        cmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        ReDim Preserve cmdColTmp.Item(commandItemCnt)
        cmdColTmp.Item(commandItemCnt) = cmdItem

        cmdItem = InitializeMyCommandItem()
        commandItemCnt += 1
        syntaxPosCnt += 1

        cmdItem.DisplayName = "authentication mode"
        cmdItem.Switch = "authmode="
        cmdItem.Index = commandItemCnt
        cmdItem.InputControlType = InputControlTypeEnum.TextAndComboBox ' ChoiceBox type

        'Initialize Choice box Data
        IncrementComboIndex(True, True)
        SetComboBoxData(cmdItem.ComboBoxItems, "None", "none", IncrementComboIndex(False, False))
        SetComboBoxData(cmdItem.ComboBoxItems, "Certificates", "certificates", IncrementComboIndex(False, False))

        cmdItem.ConcatenateTextValueToPrevText = True
        cmdItem.SyntaxPosition = syntaxPosCnt
        cmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        ReDim Preserve cmdColTmp.Item(commandItemCnt)
        cmdColTmp.Item(commandItemCnt) = cmdItem

        'FOR HELP
        cmdItem = New MyCommandItem()
        ' Help takes index 4 and syntax position 9, one past authmode at 3 and 8. It is built with
        ' New MyCommandItem() rather than InitializeMyCommandItem().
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

        ' Five items, indexes 0 to 4, give Count 5.
        cmdColTmp.Count = commandItemCnt + 1
        Return cmdColTmp

    End Function

End Module
