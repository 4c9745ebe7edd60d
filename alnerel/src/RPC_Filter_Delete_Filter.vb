' Builds the leaf list for deleting RPC filters: a required filter key and a help entry, gathered
' together rather than by single selection. It raises the global syntax counter once on entry and
' numbers the two entries upward from there.
Option Strict Off
Option Explicit On

Module RPC_Filter_Delete_Filter
#Region "VARIABLES"
#End Region
#Region "FUNCTIONS"
    Function InitializeNetshRPCFilterDeleteFilterData() As MyCommandItemCollection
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

        rule = InitializeMyCommandItem()

        counter += 1
        ' Example: with the global at 4 on entry, it becomes 5, filter key gets 6 and help gets 7.
        counter1 += 1
        rule.Index = counter
        rule.DisplayName = "Filter Key"
        rule.Switch = "filterkey="
        ' The key field pairs text input with a combo holding the single preset all, described as
        ' all filters.
        rule.InputControlType = InputControlTypeEnum.TextAndComboBox
        rule.IsRequired = True


        IncrementComboIndex(True, True)
        SetComboBoxData(rule.ComboBoxItems, "All filters", "all", IncrementComboIndex(False, False))

        rule.AutoQuote = True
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

        ' One field and help leave counter at 1, so Count is 2.
        filter_rule.Count = counter + 1

        InitializeNetshRPCFilterDeleteFilterData = filter_rule
    End Function
#End Region
End Module
