' Builds the leaf for diagnostics set log level: a required combo offering four event levels, plus
' a help entry. The shared counter is bumped once, and a local copy then gives each item its own
' position. Example: a counter of 3 on entry becomes 4, the combo gets 5 and Help gets 6.
Option Strict On
Module RemoteAccess_Diagnostics_Set_LogLevel
    Public Function InitializeNetshRemoteAccessDiagnosticsSetLogLevelData() As MyCommandItemCollection
        Dim retVal As New MyCommandItemCollection()
        retVal.ExtractDataOfSelectedItemOnly = False
        retVal.IsEndOfBranch = True
        retVal.CurrentlySelectedItemIndex = -1
        Dim item As New MyCommandItem()

        Dim currentIndex As Integer = -1

        globalNextSyntaxPosition_ += 1
        Dim currentSyntaxPosition As Integer = globalNextSyntaxPosition_


        item = Functions.InitializeMyCommandItem()
        currentIndex += 1
        currentSyntaxPosition += 1
        item.Index = currentIndex
        item.DisplayName = "Events To Log"
        item.Switch = "events="
        item.InputControlType = InputControlTypeEnum.ComboBox
        item.IsRequired = True
        ' This call with both flags true comes before any entry is added.
        IncrementComboIndex(True, True)
        ' Each SetComboBoxData gets its index argument from a further IncrementComboIndex(False,
        ' False) call. The four entries are therefore added in the listed order: error, warn, all,
        ' none.
        SetComboBoxData(item.ComboBoxItems, "Log Errors only", "error", IncrementComboIndex(False, False))
        SetComboBoxData(item.ComboBoxItems, "Log errors and warnings", "warn", IncrementComboIndex(False, False))
        SetComboBoxData(item.ComboBoxItems, "Log all events", "all", IncrementComboIndex(False, False))
        SetComboBoxData(item.ComboBoxItems, "No event logging", "none", IncrementComboIndex(False, False))
        ' Unlike the state combos in the other diagnostics leaves, this combo does not set
        ' AutoQuote.
        item.ConcatenateTextValueToPrevText = True
        item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item.SyntaxPosition = currentSyntaxPosition
        ReDim Preserve retVal.Item(currentIndex)
        retVal.Item(currentIndex) = item

        ' The help item skips Functions.InitializeMyCommandItem and starts from a fresh
        ' MyCommandItem.
        Dim helpItem As New MyCommandItem()
        currentIndex += 1
        currentSyntaxPosition += 1
        helpItem.Index = currentIndex
        helpItem.DisplayName = "Help"
        helpItem.Switch = "?"
        helpItem.ExecuteOnDBLClick = True
        helpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        helpItem.IsHelpItem = True
        helpItem.SyntaxPosition = currentSyntaxPosition

        ReDim Preserve retVal.Item(currentIndex)
        retVal.Item(currentIndex) = helpItem


        ' Two entries give Count 2.
        retVal.Count = currentIndex + 1
        Return retVal
    End Function
End Module
