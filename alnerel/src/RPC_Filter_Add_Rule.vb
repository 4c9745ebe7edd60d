' Builds the leaf list of rule settings for an RPC filter, gathered together rather than by single
' selection. Layer and action type are required and offer preset values; filter key, persistence
' and audit are optional, and help comes last. Layer, action type and persistence each build their
' own preset list, while audit takes the shared enabled and disabled list. Like the condition
' builder, it raises the global syntax counter once on entry, does not put it back, and numbers
' its entries upward from there.
Option Strict Off
Option Explicit On

Module RPC_Filter_Add_Rule
#Region "RULES"
    'SCOPE DETAILES
    'Netsh RPC Filter Add Rule
    'Netsh RPC  Filter Add Condition
    '"layer"
    '    Value:
    '        um                      User Mode layer
    '        epmap                   The Endpoint Mapper layer
    '        ep_add                  Endpoint Addition layer
    '        proxy_conn              RPC Proxy Connect layer
    '        proxy_if                RPC Proxy Interface layer
    '"actiontype"
    '    Value:
    '        block                   Do not allow specified item access over RPC
    '        permit                  Allow specified item access over RPC
    '        continue                Disallow access over RPC until all filter rules are run

    '"filterkey"
    '    Value: A GUID

    '"persistence"
    '    Value:
    '        persistent              store value on disk persisting through system restart
    '        volatile                The value Is not stored

    '"audit"
    '    Value: enable | disable

#End Region
#Region "VARIABLES"
#End Region
#Region "FUNCTIONS"
    Function InitializeNetshRPCFilterAddRuleData() As MyCommandItemCollection
        Dim rule As MyCommandItem
        Dim filter_rule As MyCommandItemCollection
        filter_rule.ExtractDataOfSelectedItemOnly = False
        filter_rule.IsEndOfBranch = True
        filter_rule.CurrentlySelectedItemIndex = -1

        Dim counter As Int32
        counter = -1

        'Increment the main counter
        globalNextSyntaxPosition_ += 1
        'Declare a local counter using the main counter
        Dim counter1 As Int32 = globalNextSyntaxPosition_

        ' rule is reassigned from InitializeMyCommandItem before each entry rather than carrying
        ' on from the previous one.
        rule = InitializeMyCommandItem()

        counter += 1
        ' Example: with the global at 4 when called, it becomes 5 and counter1 steps to 6 for
        ' layer, 7 action type, 8 filter key, 9 persistence, 10 audit and 11 help.
        counter1 += 1
        rule.Index = counter
        rule.DisplayName = "Layer Tag"
        rule.Switch = "layer="
        ' Layer uses a text-and-combo input filled with five presets and is marked required, as is
        ' action type; the remaining settings are optional.
        rule.InputControlType = InputControlTypeEnum.TextAndComboBox
        rule.IsRequired = True
        rule.AutoQuote = True

        ' IncrementComboIndex is called with True, True before each preset list, its result
        ' ignored. Each SetComboBoxData call then takes its index from the next call with False,
        ' False, so presets are numbered in the order written.
        IncrementComboIndex(True, True)
        SetComboBoxData(rule.ComboBoxItems, "User Mode layer", "um", IncrementComboIndex(False, False))
        SetComboBoxData(rule.ComboBoxItems, "The Endpoint Mapper layer", "epmap", IncrementComboIndex(False, False))
        SetComboBoxData(rule.ComboBoxItems, "Endpoint Addition layer", "ep_add", IncrementComboIndex(False, False))
        SetComboBoxData(rule.ComboBoxItems, "RPC Proxy Connect layer", "proxy_conn", IncrementComboIndex(False, False))
        SetComboBoxData(rule.ComboBoxItems, "RPC Proxy Interface layer", "proxy_if", IncrementComboIndex(False, False))
        rule.ConcatenateTextValueToPrevText = True

        rule.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        rule.SyntaxPosition = counter1
        ' ReDim Preserve raises the upper bound to counter while keeping entries already stored,
        ' so entries must go in rising index order.
        ReDim Preserve filter_rule.Item(counter)
        filter_rule.Item(counter) = rule
        '*********************************************
        rule = InitializeMyCommandItem()

        counter += 1
        counter1 += 1
        rule.Index = counter
        rule.DisplayName = "Action Type"
        rule.Switch = "actiontype="
        rule.InputControlType = InputControlTypeEnum.TextAndComboBox
        rule.IsRequired = True
        rule.AutoQuote = True


        IncrementComboIndex(True, True)
        SetComboBoxData(rule.ComboBoxItems, "Do not allow specified item access over RPC", "block", IncrementComboIndex(False, False))
        SetComboBoxData(rule.ComboBoxItems, "Allow specified item access over RPC", "permit", IncrementComboIndex(False, False))
        SetComboBoxData(rule.ComboBoxItems, "Disallow access over RPC until all filter rules are run", "continue", IncrementComboIndex(False, False))
        rule.ConcatenateTextValueToPrevText = True

        rule.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        rule.SyntaxPosition = counter1
        ReDim Preserve filter_rule.Item(counter)
        filter_rule.Item(counter) = rule
        '*********************************************
        rule = InitializeMyCommandItem()

        counter += 1
        counter1 += 1
        rule.Index = counter
        rule.DisplayName = "Filter Key"
        rule.Switch = "filterkey="
        ' Filter key is a plain optional text box with no presets, quoted automatically.
        rule.InputControlType = InputControlTypeEnum.TextBox
        rule.AutoQuote = True
        rule.ConcatenateTextValueToPrevText = True
        rule.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        rule.SyntaxPosition = counter1
        ReDim Preserve filter_rule.Item(counter)
        filter_rule.Item(counter) = rule
        '*********************************************
        rule = InitializeMyCommandItem()

        counter += 1
        counter1 += 1
        rule.Index = counter
        rule.DisplayName = "Persistence"
        rule.Switch = "persistence="
        rule.InputControlType = InputControlTypeEnum.TextAndComboBox
        rule.AutoQuote = True


        ' Persistence gets its own two presets after its own call with True, True, though it is
        ' not marked required.
        IncrementComboIndex(True, True)
        SetComboBoxData(rule.ComboBoxItems, "store value on disk persisting through system restart", "persistent", IncrementComboIndex(False, False))
        SetComboBoxData(rule.ComboBoxItems, "The value Is not stored", "volatile", IncrementComboIndex(False, False))
        rule.ConcatenateTextValueToPrevText = True

        rule.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        rule.SyntaxPosition = counter1
        ReDim Preserve filter_rule.Item(counter)
        filter_rule.Item(counter) = rule
        '*********************************************

        rule = InitializeMyCommandItem()

        counter += 1
        counter1 += 1
        rule.Index = counter
        rule.DisplayName = "Audit Mode"
        rule.Switch = "audit="
        rule.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' Audit takes the shared enabledDisabledCombo_ list instead of building one, so no
        ' IncrementComboIndex call precedes it, and AutoQuote is not set on it.
        rule.ComboBoxItems = enabledDisabledCombo_
        rule.ConcatenateTextValueToPrevText = True

        rule.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        rule.SyntaxPosition = counter1
        ReDim Preserve filter_rule.Item(counter)
        filter_rule.Item(counter) = rule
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
        ReDim Preserve filter_rule.Item(counter)
        filter_rule.Item(counter) = helpItem

        ' Five settings and help leave counter at 5, so Count is 6.
        filter_rule.Count = counter + 1

        InitializeNetshRPCFilterAddRuleData = filter_rule
    End Function
#End Region
End Module
