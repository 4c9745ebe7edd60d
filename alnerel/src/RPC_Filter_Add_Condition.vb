' Builds the leaf list of condition fields for an RPC filter: a required field name, a required
' match type with nine preset comparisons, optional data, and help. All entries are gathered
' together rather than by single selection. Syntax positions continue from the global counter,
' which this builder raises by one on entry and does not restore. Each entry then takes the next
' number in turn.
Option Strict Off
Option Explicit On

Module RPC_Filter_Add_Condition
#Region "RULES"
    'SCOPE DETAILES
    'Netsh RPC Filter Add Rule
    'Netsh RPC  Filter Add Condition
#End Region
#Region "VARIABLES"
#End Region
#Region "FUNCTIONS"
    Function InitializeNetshRPCFilterAddConditionData() As MyCommandItemCollection
        Dim rule As MyCommandItem
        Dim filter_condition As MyCommandItemCollection
        filter_condition.ExtractDataOfSelectedItemOnly = False
        filter_condition.IsEndOfBranch = True
        filter_condition.CurrentlySelectedItemIndex = -1

        Dim counter As Int32
        counter = -1

        'Increment the main counter
        globalNextSyntaxPosition_ += 1
        'Declare a local counter using the main counter
        Dim counter1 As Int32 = globalNextSyntaxPosition_

        ' rule is reassigned from InitializeMyCommandItem before each entry instead of being
        ' edited on from the previous entry.
        rule = InitializeMyCommandItem()

        counter += 1
        ' Example: if the caller left the global at 4, it is now 5 and counter1 steps to 6 for
        ' field, then 7 for match type, 8 for data and 9 for help.
        counter1 += 1
        rule.Index = counter
        rule.DisplayName = "field"
        rule.Switch = "field="
        rule.InputControlType = InputControlTypeEnum.TextBox
        rule.IsRequired = True
        rule.AutoQuote = True
        rule.ConcatenateTextValueToPrevText = True
        rule.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        rule.SyntaxPosition = counter1
        ' ReDim Preserve grows the array to the current index while keeping earlier entries, so
        ' entries must be added in rising index order.
        ReDim Preserve filter_condition.Item(counter)
        filter_condition.Item(counter) = rule
        '*********************************************
        rule = InitializeMyCommandItem()

        counter += 1
        counter1 += 1
        rule.Index = counter
        rule.DisplayName = "match type"
        rule.Switch = "matchtype="
        rule.InputControlType = InputControlTypeEnum.TextAndComboBox
        rule.IsRequired = True
        rule.AutoQuote = True


        ' IncrementComboIndex is called once with True, True before the list and its result
        ' ignored; each preset then takes its index from a call with False, False, in the order
        ' the presets are written.
        IncrementComboIndex(True, True)
        SetComboBoxData(rule.ComboBoxItems, "the value is equal to the condition value", "Equal", IncrementComboIndex(False, False))
        SetComboBoxData(rule.ComboBoxItems, "the value is greater than the condition value", "Greater", IncrementComboIndex(False, False))
        SetComboBoxData(rule.ComboBoxItems, "the value is less than the condition value", "Less", IncrementComboIndex(False, False))
        SetComboBoxData(rule.ComboBoxItems, "the value is greater than or equal to the condition value", "Greater or equal", IncrementComboIndex(False, False))
        SetComboBoxData(rule.ComboBoxItems, "the value is less than or equal to the condition value", "Less or equal", IncrementComboIndex(False, False))
        SetComboBoxData(rule.ComboBoxItems, "the value is within a given range of condition values", "Range", IncrementComboIndex(False, False))
        SetComboBoxData(rule.ComboBoxItems, "Test whether all flags are set", "All set", IncrementComboIndex(False, False))
        SetComboBoxData(rule.ComboBoxItems, "test whether any flags are set", "Any set", IncrementComboIndex(False, False))
        SetComboBoxData(rule.ComboBoxItems, "Test whether no flags are set", "None set", IncrementComboIndex(False, False))

        rule.ConcatenateTextValueToPrevText = True
        rule.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        rule.SyntaxPosition = counter1
        ReDim Preserve filter_condition.Item(counter)
        filter_condition.Item(counter) = rule
        '*********************************************
        rule = InitializeMyCommandItem()

        counter += 1
        counter1 += 1
        rule.Index = counter
        rule.DisplayName = "data"
        rule.Switch = "data="
        ' Data is the only condition field not marked required.
        rule.InputControlType = InputControlTypeEnum.TextBox
        rule.AutoQuote = True
        rule.ConcatenateTextValueToPrevText = True
        rule.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        rule.SyntaxPosition = counter1
        ReDim Preserve filter_condition.Item(counter)
        filter_condition.Item(counter) = rule
        '*********************************************

        Dim helpItem As MyCommandItem

        counter += 1
        counter1 += 1
        helpItem.Index = counter
        helpItem.DisplayName = "Help"
        helpItem.Switch = "?"
        helpItem.ExecuteOnDBLClick = True
        helpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        helpItem.IsHelpItem = True
        helpItem.SyntaxPosition = counter1
        ReDim Preserve filter_condition.Item(counter)
        filter_condition.Item(counter) = helpItem

        ' Three fields and help leave counter at 3, so Count is 4.
        filter_condition.Count = counter + 1

        InitializeNetshRPCFilterAddConditionData = filter_condition
    End Function
#End Region
End Module
