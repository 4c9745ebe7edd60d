''' <summary>
''' Builds the parameter list for the netsh interface IPv6 "show interface" command and returns it
''' through the function's own result variable. Items are appended one at a time. Each step bumps a
''' running index and syntax position, grows the Item array with ReDim Preserve and stores the item,
''' so slot, Index and SyntaxPosition stay in step. The order is the shared interface-name item,
''' refresh rate, display level, store, then help, and Count is set last from the final index.
''' </summary>
Module IPv6_IPv6_Show_Interface
    Public Function initializeNetshInterfaceIPv6IPv6ShowInterfaceData() As MyCommandItemCollection
        With initializeNetshInterfaceIPv6IPv6ShowInterfaceData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            Dim mcmdItem As MyCommandItem
            Dim index As Integer = -1
            ' Both counters start one below their first value because every item increments them
            ' before use, so the first item gets index 0 and syntax position 7. The five items
            ' here end at index 4 and position 11.
            Dim syntaxposition As Integer = 6

            'shared name switch interface
            index += 1 : syntaxposition += 1
            ReDim Preserve .Item(index)
            ' The shared template replaces the whole slot, so the Index, SyntaxPosition,
            ' IsRequired and Switch overrides below must follow this assignment or they would be
            ' lost.
            .Item(index) = InitializeNesthInterfaceNameSharedSwitchData()
            .Item(index).Index = index
            .Item(index).SyntaxPosition = syntaxposition
            .Item(index).IsRequired = False
            .Item(index).Switch = "interface="
            'interface switch

            'refresh 
            mcmdItem = InitializeMyCommandItem()

            index += 1 : syntaxposition += 1
            mcmdItem.DisplayName = "Refresh Rate"
            mcmdItem.Switch = "rr="
            mcmdItem.Index = index
            mcmdItem.InputControlType = InputControlTypeEnum.TextBox
            mcmdItem.ConcatenateTextValueToPrevText = True
            mcmdItem.AutoQuote = True
            mcmdItem.SyntaxPosition = syntaxposition
            mcmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ReDim Preserve .Item(index)
            .Item(index) = mcmdItem


            'level "<normal|verbose>"

            mcmdItem = InitializeMyCommandItem()
            index += 1 : syntaxposition += 1
            mcmdItem.Index = index
            mcmdItem.DisplayName = "Display Level"
            mcmdItem.Switch = "level="
            mcmdItem.InputControlType = InputControlTypeEnum.ComboBox
            ' Upper bound 1 makes a two-entry array, matching Count 2, so every slot
            ' IncrementComboIndex returns below must fall in 0..1 or the write throws.
            mcmdItem.ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
            mcmdItem.ComboBoxItems.Count = 2
            'first
            IncrementComboIndex(IIf(True, True, False), True)
            mcmdItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = ("Display one line per interface.")
            mcmdItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = ("normal")
            mcmdItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = ("Display extra information on each interface.")
            mcmdItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = ("verbose")
            mcmdItem.ConcatenateTextValueToPrevText = True
            mcmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            mcmdItem.SyntaxPosition = syntaxposition
            ReDim Preserve .Item(index)
            .Item(index) = mcmdItem


            'store "{active | persistent}"
            mcmdItem = InitializeMyCommandItem()
            index += 1 : syntaxposition += 1
            mcmdItem.Index = index
            mcmdItem.DisplayName = "Store"
            mcmdItem.Switch = "store="
            mcmdItem.InputControlType = InputControlTypeEnum.ComboBox
            mcmdItem.ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
            mcmdItem.ComboBoxItems.Count = 2
            'first
            IncrementComboIndex(IIf(True, True, False), True)
            mcmdItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = ("Show interfaces in the stack (default)")
            mcmdItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = ("active")
            mcmdItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = ("Show persistent interfaces")
            mcmdItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = ("persistent")
            mcmdItem.ConcatenateTextValueToPrevText = True
            mcmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            mcmdItem.SyntaxPosition = syntaxposition
            ReDim Preserve .Item(index)
            .Item(index) = mcmdItem


            'help 
            Dim mcHelp As New MyCommandItem
            index += 1 : syntaxposition += 1
            mcHelp.Index = index
            mcHelp.DisplayName = "Help"
            mcHelp.Switch = "?"
            mcHelp.ExecuteOnDBLClick = True
            mcHelp.PermanentBgColor = globalHelpItemBackgroundColoR_
            mcHelp.IsHelpItem = True
            mcHelp.SyntaxPosition = syntaxposition
            ReDim Preserve .Item(index)
            .Item(index) = mcHelp

            ' Five items leave index at 4, giving Count 5, so a new item must be appended above
            ' this line to be counted.
            .Count = index + 1
        End With
    End Function

End Module
