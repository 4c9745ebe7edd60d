' Builds the leaf for diagnostics set RASTracing with three entries: a required component field, a
' required state combo and help. The array is sized up front with Count 3 and upper bound 2. Fixed
' positions 7, 8 and 9 are used without reading or changing globalNextSyntaxPosition_.
Option Strict On
Module RemoteAccess_Diagnostics_Set_RASTracing
    Public Function InitializeNetshRemoteAccessDiagnosticsSetRASTracingData() As MyCommandItemCollection
        Dim retVal As MyCommandItemCollection
        retVal.Count = 3
        ' An upper bound of 2 means slots 0 to 2, matching Count 3.
        ReDim retVal.Item(2)
        retVal.ExtractDataOfSelectedItemOnly = False
        retVal.IsEndOfBranch = True
        retVal.CurrentlySelectedItemIndex = -1
        retVal.ParentName = "Netsh RemoteAccess Diagnostics Set RASTracing"
        Dim cmdItem As MyCommandItem

        cmdItem.Index = 0
        cmdItem.DisplayName = "Component"
        cmdItem.Switch = "Component="
        ' The component accepts typed text or a pick from the combo, which offers one preset.
        cmdItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        cmdItem.AutoQuote = True
        cmdItem.IsRequired = True
        ' The first call, with both flags true, precedes the single SetComboBoxData. That entry's
        ' index comes from a second call made with both flags false.
        IncrementComboIndex(True, True)
        ' The "*" value stands for all components.
        SetComboBoxData(cmdItem.ComboBoxItems, "All Components", "*", IncrementComboIndex(False, False))
        cmdItem.ConcatenateTextValueToPrevText = True
        cmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        cmdItem.SyntaxPosition = 7
        retVal.Item(0) = cmdItem


        Dim stateItem As MyCommandItem
        stateItem.Index = 1
        stateItem.DisplayName = "State"
        stateItem.Switch = "state="
        stateItem.InputControlType = InputControlTypeEnum.ComboBox
        ' The state choices are shared from enabledDisabledCombo_.
        stateItem.ComboBoxItems = enabledDisabledCombo_
        stateItem.AutoQuote = True
        stateItem.IsRequired = True
        stateItem.ConcatenateTextValueToPrevText = True
        stateItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        stateItem.SyntaxPosition = 8
        retVal.Item(1) = stateItem

        Dim helpItem As MyCommandItem
        helpItem.Index = 2
        helpItem.DisplayName = "Help"
        helpItem.Switch = "/?"
        helpItem.ExecuteOnDBLClick = True
        helpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        helpItem.IsHelpItem = True
        ' Help takes 9, the position after the two fields.
        helpItem.SyntaxPosition = 9
        retVal.Item(2) = helpItem

        Return retVal
    End Function

End Module
