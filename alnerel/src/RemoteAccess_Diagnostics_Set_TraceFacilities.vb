' Builds the leaf for diagnostics set TraceFacilities: a required state combo and a help entry.
' The combo list is built here with three choices: enabled, disabled, and clearing all extended
' tracing log files. The shared two-choice combo is not used. The array is sized up front, and
' fixed positions 7 and 8 are used.
Option Strict On
Module RemoteAccess_Diagnostics_Set_TraceFacilities
    Public Function InitializeNetshRemoteAccessDiagnosticsSetTraceFacilitiesData() As MyCommandItemCollection
        Dim retVal As MyCommandItemCollection
        ' Two entries with an upper bound of 1; Count must match.
        retVal.Count = 2
        ReDim retVal.Item(1)
        retVal.ExtractDataOfSelectedItemOnly = False
        retVal.IsEndOfBranch = True
        retVal.CurrentlySelectedItemIndex = -1
        retVal.ParentName = "Netsh RemoteAccess Diagnostics Set TraceFacilities"
        Dim cmdItem As MyCommandItem

        cmdItem.Index = 0
        cmdItem.DisplayName = "State"
        cmdItem.Switch = "state="
        cmdItem.InputControlType = InputControlTypeEnum.ComboBox
        ' The combo's Count is set to 3 and the ReDim bound to 2. These must move together if a
        ' choice is added or removed.
        cmdItem.ComboBoxItems.Count = 3
        ReDim cmdItem.ComboBoxItems.Item(2)

        cmdItem.ComboBoxItems.Item(0).DisplayName = "Enabled"
        cmdItem.ComboBoxItems.Item(0).Switch = "enabled"
        cmdItem.ComboBoxItems.Item(1).DisplayName = "Disabled"
        cmdItem.ComboBoxItems.Item(1).Switch = "disabled"
        ' This third choice is what the shared enabledDisabledCombo_ lacks.
        cmdItem.ComboBoxItems.Item(2).DisplayName = "Clear all extended tracing log files"
        cmdItem.ComboBoxItems.Item(2).Switch = "clear"
        cmdItem.AutoQuote = True
        cmdItem.IsRequired = True
        cmdItem.ConcatenateTextValueToPrevText = True
        cmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        cmdItem.SyntaxPosition = 7
        retVal.Item(0) = cmdItem

        Dim helpItem As MyCommandItem
        helpItem.Index = 1
        helpItem.DisplayName = "Help"
        helpItem.Switch = "/?"
        helpItem.ExecuteOnDBLClick = True
        helpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        helpItem.IsHelpItem = True
        ' Help follows the state field at position 8.
        helpItem.SyntaxPosition = 8
        retVal.Item(1) = helpItem

        Return retVal
    End Function

End Module
