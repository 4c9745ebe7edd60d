' Builds the leaf for diagnostics set SecurityEventLog: a required state combo from
' enabledDisabledCombo_ plus a help entry. The array is sized before filling, with Count 2 and
' upper bound 1. Fixed positions 7 and 8 are used rather than the shared counter.
Option Strict On
Module RemoteAccess_Diagnostics_Set_SecurityEventLog
    Public Function InitializeNetshRemoteAccessDiagnosticsSetSecurityEventLogData() As MyCommandItemCollection
        Dim retVal As MyCommandItemCollection
        ' Count must equal the number of slots that the ReDim on the next line creates.
        retVal.Count = 2
        ReDim retVal.Item(1)
        retVal.ExtractDataOfSelectedItemOnly = False
        retVal.IsEndOfBranch = True
        retVal.CurrentlySelectedItemIndex = -1
        retVal.ParentName = "Netsh RemoteAccess Diagnostics Set SecurityEventLog"
        Dim cmdItem As MyCommandItem

        cmdItem.Index = 0
        cmdItem.DisplayName = "State"
        cmdItem.Switch = "state="
        cmdItem.InputControlType = InputControlTypeEnum.ComboBox
        cmdItem.ComboBoxItems = enabledDisabledCombo_
        cmdItem.AutoQuote = True
        ' The state must be given and is quoted and joined onto the preceding text.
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
        ' Help follows the field at position 8.
        helpItem.SyntaxPosition = 8
        retVal.Item(1) = helpItem

        Return retVal
    End Function

End Module
