''' <summary>
''' Builds the parameter list for show rule: Name, Profile, Type, Verbose and a Help entry, combined
''' rather than chosen one at a time and marked as the end of the branch. Each parameter except Help
''' starts from InitializeMyCommandItem and gets its switch text, input control and colour group. It
''' is then appended to the list with ReDim Preserve. Syntax positions continue from the parent's
''' position 4, so these entries take positions 5 through 9 in order. Combo lists are sized before
''' their choices are filled in.
''' </summary>
Module Advfirewall_ConSec_ShowRule
    Public Function InitializeAdvfirewallConSecShowRuleData() As MyCommandItemCollection
        InitializeAdvfirewallConSecShowRuleData = Nothing
        With InitializeAdvfirewallConSecShowRuleData
            ' False here, while the parent verb list uses True; these entries are parameters to
            ' join together, not alternatives.
            .ExtractDataOfSelectedItemOnly = False
            ' No entry here has a SubCommandsCollection, so this list ends the branch.
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            Dim newItem As MyCommandItem = Nothing
            Dim itemIndex As Integer = -1
            ' Begins at the parent's position 4 and is raised before each entry is used, so Name
            ' gets 5 and Help gets 9.
            Dim synPosition As Integer = 4
            '+++++++++
            newItem = InitializeMyCommandItem()
            itemIndex += 1 : synPosition += 1
            newItem.Index = itemIndex
            newItem.DisplayName = "Name"
            newItem.Switch = "name="
            newItem.InputControlType = InputControlTypeEnum.ComboBox
            ' The ReDim bound is Count-1: (0) gives one slot for the single "All" choice, and
            ' Profile's (3) gives four slots for Count 4.
            ReDim newItem.ComboBoxItems.Item(0)
            newItem.ComboBoxItems.Count = 1
            IncrementComboIndex(True, True)
            newItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "All"
            newItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "all"
            ' Only Name is marked required, and only Name sets AutoQuote.
            newItem.IsRequired = True
            newItem.AutoQuote = True
            ' The switch ends in "=", and this flag joins the chosen value directly onto it, as in
            ' name= followed by the value.
            newItem.ConcatenateTextValueToPrevText = True
            newItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            newItem.SyntaxPosition = synPosition
            ReDim Preserve .Item(itemIndex)
            .Item(itemIndex) = newItem
            '+++++++++
            newItem = InitializeMyCommandItem()
            itemIndex += 1 : synPosition += 1
            newItem.Index = itemIndex
            newItem.DisplayName = "Profile"
            newItem.Switch = "profile="
            newItem.InputControlType = InputControlTypeEnum.ComboBox
            ReDim newItem.ComboBoxItems.Item(3)
            newItem.ComboBoxItems.Count = 4
            IncrementComboIndex(True, True)
            newItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Any (default)"
            newItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "any"
            newItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Domain"
            newItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "domain"
            newItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Private"
            newItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "private"
            newItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Public"
            newItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "public"
            ' Unlike Name, Profile is not marked required; the same holds for Type.
            newItem.ConcatenateTextValueToPrevText = True
            newItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            newItem.SyntaxPosition = synPosition
            ReDim Preserve .Item(itemIndex)
            .Item(itemIndex) = newItem
            '+++++++++
            newItem = InitializeMyCommandItem()
            itemIndex += 1 : synPosition += 1
            newItem.Index = itemIndex
            newItem.DisplayName = "Type"
            newItem.Switch = "type="
            newItem.InputControlType = InputControlTypeEnum.ComboBox
            ReDim newItem.ComboBoxItems.Item(1)
            newItem.ComboBoxItems.Count = 2
            IncrementComboIndex(True, True)
            newItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Dynamic"
            newItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "dynamic"
            newItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Static (default)"
            newItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "static"
            newItem.ConcatenateTextValueToPrevText = True
            newItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            newItem.SyntaxPosition = synPosition
            ReDim Preserve .Item(itemIndex)
            .Item(itemIndex) = newItem
            '+++++++++
            newItem = InitializeMyCommandItem()
            itemIndex += 1 : synPosition += 1
            newItem.Index = itemIndex
            newItem.DisplayName = "Verbose"
            newItem.Switch = "verbose"
            ' Verbose is a plain flag. It is a CheckBox, has no "=" in its switch and sets no
            ' concatenation. It uses colour group 1 instead of group 4.
            newItem.InputControlType = InputControlTypeEnum.CheckBox
            newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            newItem.SyntaxPosition = synPosition
            ReDim Preserve .Item(itemIndex)
            .Item(itemIndex) = newItem
            '+++++++++
            Dim helpItem As MyCommandItem = Nothing
            itemIndex += 1 : synPosition += 1
            helpItem.Index = itemIndex
            helpItem.DisplayName = "Help"
            helpItem.Switch = "?"
            ' Like the parent's dump and help verbs, it runs on double-click. IsHelpItem and its
            ' own background colour set it apart from the parameters.
            helpItem.ExecuteOnDBLClick = True
            helpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
            helpItem.IsHelpItem = True
            helpItem.SyntaxPosition = synPosition
            ' After five entries itemIndex is 4, so Count becomes 5.
            ReDim Preserve .Item(itemIndex)
            .Item(itemIndex) = helpItem
            '+++++++++
            .Count = itemIndex + 1
        End With
    End Function
End Module
