' Builds the option list for the RAS tracing entry of the diagnostics show selector: one optional
' component text box followed by help. Both entries are shown together, and the collection is
' flagged as the end of its branch. Each entry comes from a fresh MyCommandItem and is stored at
' the slot equal to its Index.
Option Strict Off
Option Explicit On
Module RemoteAccess_Diagnostics_Show_RASTracing
    ''
    '' Name:      InitializeNetshRemoteAccessDiagnosticsShowRASTracingData
    ''
    '' Purpose:   Initializes command data.
    ''
    '' Input:     None
    ''
    '' Returns:   The initialized command item collection
    ''
    Public Function InitializeNetshRemoteAccessDiagnosticsShowRASTracingData() As MyCommandItemCollection
        With InitializeNetshRemoteAccessDiagnosticsShowRASTracingData
            ' Count 2 sizes the array to indices 0 and 1 through the ReDim that follows.
            .Count = 2
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh RemoteAccess diag show rasTracing"

            Dim iterativeCommand As MyCommandItem

            iterativeCommand = New MyCommandItem
            iterativeCommand.Index = 0
            iterativeCommand.DisplayName = "Component"
            iterativeCommand.Switch = "component="
            iterativeCommand.InputControlType = InputControlTypeEnum.TextBox
            iterativeCommand.AutoQuote = True
            iterativeCommand.ConcatenateTextValueToPrevText = True
            iterativeCommand.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Component takes position 7, right after the selector's 6, and help follows at 8;
            ' component is not marked required.
            iterativeCommand.SyntaxPosition = 7
            .Item(0) = iterativeCommand

            iterativeCommand = New MyCommandItem
            iterativeCommand.Index = 1
            iterativeCommand.DisplayName = "Help"
            iterativeCommand.Switch = "/?"
            iterativeCommand.ExecuteOnDBLClick = True
            iterativeCommand.PermanentBgColor = globalHelpItemBackgroundColoR_
            iterativeCommand.IsHelpItem = True
            iterativeCommand.SyntaxPosition = 8
            .Item(1) = iterativeCommand
        End With
    End Function
End Module
