''' <summary>
''' Builds the parameter list for netsh interface IPv6 "show neighbors" and returns it through the
''' function's own result variable. Each item is appended by bumping a running index and syntax
''' position, growing the Item array with ReDim Preserve and storing the item, so slot, Index and
''' SyntaxPosition advance together. The order is the shared interface-name item, neighbor address,
''' sub-interface, display level, store, then help, giving six items at syntax positions 7 to 12.
''' Count is set last from the final index.
''' </summary>
Module IPv6_IPv6_Show_Neighbors
    Public Function InitializeNetshInterfaceIPv6IPv6ShowNeighborsData() As MyCommandItemCollection
        With InitializeNetshInterfaceIPv6IPv6ShowNeighborsData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            Dim mcmdItem As MyCommandItem
            Dim index As Integer = -1
            ' Starting one below the first value lets every item increment before use, so the
            ' first item lands at index 0 and syntax position 7.
            Dim syntaxposition As Integer = 6
            'shared name switch interface
            index += 1 : syntaxposition += 1
            ReDim Preserve .Item(index)
            ' The shared template replaces the whole slot, so its Index, SyntaxPosition,
            ' IsRequired and Switch are overridden only after this assignment.
            .Item(index) = InitializeNesthInterfaceNameSharedSwitchData()
            .Item(index).Index = index
            .Item(index).SyntaxPosition = syntaxposition
            .Item(index).IsRequired = False
            .Item(index).Switch = "interface="

            'ipv6 addr of neighbor
            'Netsh Interface Ipv6 Show Neighbors 
            '                                          [[interface=] string]
            '   [[address=] IPv6Address]
            '   [[subinterface=] uint]
            '   [[level=] normal | verbose]
            '   [[store=] active | persistent]
            mcmdItem = InitializeMyCommandItem
            index += 1 : syntaxposition += 1
            mcmdItem.Index = index
            mcmdItem.DisplayName = "IPv6 Address Of Neighbor"
            mcmdItem.Switch = "address="
            mcmdItem.InputControlType = InputControlTypeEnum.TextBox
            mcmdItem.ConcatenateTextValueToPrevText = True
            mcmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            mcmdItem.SyntaxPosition = syntaxposition
            ReDim Preserve .Item(index)
            .Item(index) = mcmdItem

            'LUID
            mcmdItem = InitializeMyCommandItem
            index += 1 : syntaxposition += 1
            mcmdItem.Index = index
            mcmdItem.DisplayName = "Sub-interface LUID"
            mcmdItem.Switch = "subinterface="
            mcmdItem.InputControlType = InputControlTypeEnum.TextBox
            mcmdItem.ConcatenateTextValueToPrevText = True
            mcmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            mcmdItem.SyntaxPosition = syntaxposition
            ReDim Preserve .Item(index)
            .Item(index) = mcmdItem

            'level "<normal|verbose>"

            mcmdItem = InitializeMyCommandItem
            index += 1 : syntaxposition += 1
            mcmdItem.Index = index
            mcmdItem.DisplayName = "Display Level"
            mcmdItem.Switch = "level="
            mcmdItem.InputControlType = InputControlTypeEnum.ComboBox
            ' Upper bound 1 makes two entries, matching Count 2, so the slots IncrementComboIndex
            ' returns below must stay within 0..1.
            mcmdItem.ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
            mcmdItem.ComboBoxItems.Count = 2
            'first
            IncrementComboIndex(IIf(True, True, False), True)
            mcmdItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = ("Display one line per subinterface.")
            mcmdItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = ("normal")
            mcmdItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = ("Display extra information on each subinterface.")
            mcmdItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = ("verbose")
            mcmdItem.ConcatenateTextValueToPrevText = True
            mcmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            mcmdItem.SyntaxPosition = syntaxposition
            ReDim Preserve .Item(index)
            .Item(index) = mcmdItem


            'store "{active | persistent}"
            mcmdItem = InitializeMyCommandItem
            index += 1 : syntaxposition += 1
            mcmdItem.Index = index
            mcmdItem.DisplayName = "Store"
            mcmdItem.Switch = "store="
            mcmdItem.InputControlType = InputControlTypeEnum.ComboBox
            mcmdItem.ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
            mcmdItem.ComboBoxItems.Count = 2
            'first
            IncrementComboIndex(IIf(True, True, False), True)
            mcmdItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = ("Show subinterfaces in the stack (default)")
            mcmdItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = ("active")
            mcmdItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = ("Show persistent subinterfaces")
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

            ' Six items leave index at 5, so Count becomes 6, and new items must be appended above
            ' this line to be counted.
            .Count = index + 1
        End With
    End Function
End Module
