''' <summary>
''' Builds the parameter list for netsh interface IPv6 "show prefixpolicy": a store selector
''' followed by a help item, appended with a running index and syntax position and returned through
''' the function's own result variable. The store selector lands at index 0 and syntax position 7,
''' help at index 1 and position 8. Count is set from the final index.
''' </summary>
Module IPv6_IPv6_Show_PrefixPolicy
    Public Function InitializeNetshInterfaceIPv6IPv6ShowPrefixPolicyData() As MyCommandItemCollection
        With InitializeNetshInterfaceIPv6IPv6ShowPrefixPolicyData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim mcmdItem As MyCommandItem
            Dim index As Integer = -1
            ' Both counters start one below their first use because each item increments them
            ' before assigning. With no interface item, the store selector comes first at position
            ' 7.
            Dim syntaxposition As Integer = 6


            'store "{active | persistent}"
            mcmdItem = InitializeMyCommandItem
            index += 1 : syntaxposition += 1
            mcmdItem.Index = index
            mcmdItem.DisplayName = "Store"
            mcmdItem.Switch = "store="
            mcmdItem.InputControlType = InputControlTypeEnum.ComboBox
            ' Two slots, 0 and 1, match Count 2, and the four writes below take their slots from
            ' IncrementComboIndex, whose returns must stay in that range.
            mcmdItem.ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
            mcmdItem.ComboBoxItems.Count = 2
            'first
            IncrementComboIndex(IIf(True, True, False), True)
            mcmdItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = ("Show information in the stack (default)")
            mcmdItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = ("active")
            mcmdItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = ("Show persistent information")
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

            ' Index ends at 1, giving Count 2.
            .Count = index + 1
        End With
    End Function
End Module
