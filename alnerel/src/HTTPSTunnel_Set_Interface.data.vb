''' <summary>
''' Builds the end-of-branch parameter list for the HTTPS tunnel "set interface" command: url, state
''' and authmode items, then a help item. It uses the same counter pattern as the add-interface
''' list. There is no type item, so url starts at syntax position 5, and no item here sets
''' IsRequired.
''' </summary>
Module HTTPSTunnel_Set_Interface
    ' Uses: Declarations.Functions

    Public Function InitializeNetshInterfaceHTTPSTunnelSetInterfaceData() As MyCommandItemCollection

        Dim cmdItem As New MyCommandItem()
        Dim cmdColTmp As New MyCommandItemCollection
        cmdColTmp.ExtractDataOfSelectedItemOnly = False
        cmdColTmp.IsEndOfBranch = True

        'same as per command item number of below field
        cmdColTmp.CurrentlySelectedItemIndex = -1

        ' commandItemCnt and syntaxPosCnt advance together before each item. That gives url index
        ' 0 and position 5, state 1 and 6, authmode 2 and 7, and help 3 and 8.
        Dim commandItemCnt As Integer = -1
        Dim syntaxPosCnt As Integer = 4

        cmdItem = InitializeMyCommandItem()
        commandItemCnt += 1
        syntaxPosCnt += 1

        cmdItem.DisplayName = "URL"
        cmdItem.Switch = "url="
        cmdItem.Index = commandItemCnt
        cmdItem.InputControlType = InputControlTypeEnum.TextBox ' Textbox
        cmdItem.ConcatenateTextValueToPrevText = True
        cmdItem.SyntaxPosition = syntaxPosCnt
        cmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        ' With commandItemCnt at 0 this creates the single slot 0; each later ReDim Preserve adds
        ' one slot and keeps the items stored before it.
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
        ' Each choice list is preceded by its own IncrementComboIndex(True, True) call; state gets
        ' three entries here and authmode two.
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
        ' Help is built with New MyCommandItem() rather than InitializeMyCommandItem() and is
        ' flagged with IsHelpItem and the help background colour.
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

        ' Four items, indexes 0 to 3, give Count 4.
        cmdColTmp.Count = commandItemCnt + 1
        Return cmdColTmp

    End Function
End Module
