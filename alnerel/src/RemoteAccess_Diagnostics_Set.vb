Option Strict Off
Option Explicit On
''' <summary>
''' Builds the choices that follow the set keyword in the remote-access diagnostics menu. Only one
''' of these choices can be selected at a time, and each one opens its own list of arguments.
''' </summary>
Module RemoteAccess_Diagnostics_Set
    ''
    '' Name:      InitializeNetshRemoteAccessDiagnosticsSetData
    ''
    '' Purpose:   Initializes the parent command data.
    ''
    '' Input:     None
    ''
    '' Returns:   The initialized command item collection
    ''
    Public Function InitializeNetshRemoteAccessDiagnosticsSetData() As MyCommandItemCollection
        ' The number in New MyCommandItem(6) {} is the upper index, so it gives slots 0 to 6.
        ' Count must always equal that upper index plus one, which is 7 here.
        With InitializeNetshRemoteAccessDiagnosticsSetData
            .Item = New MyCommandItem(6) {} ' this collection contains 7 items (the help item is included)
            .Count = 7 ' count (includes help and excludes sub-collection items)
            .ExtractDataOfSelectedItemOnly = True ' only one item can be selected at time
            ' -1 means no item is selected when the menu first appears.
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh RemoteAccess Diagnostics Set"

            .Item(0).DisplayName = "CM tracing"
            .Item(0).FullName = "Connection Manager Logging"
            .Item(0).Switch = "cmtracing"
            ' Every choice in this list sits at syntax position 6, the word after set. Siblings
            ' can share one position because only one of them can be selected.
            .Item(0).SyntaxPosition = 6
            .Item(0).Index = 0
            .Item(0).SubCommandsCollection = InitializeNetshRemoteAccessDiagnosticsSetCMTracingData()

            .Item(1).DisplayName = "Modem tracing"
            .Item(1).Switch = "modemtracing"
            .Item(1).SyntaxPosition = 6
            .Item(1).Index = 1
            .Item(1).SubCommandsCollection = InitializeNetshRemoteAccessDiagnosticsSetModemTracingData()

            .Item(2).DisplayName = "RAS tracing"
            .Item(2).FullName = "Extended Tracing for a Component"
            .Item(2).Switch = "rastracing"
            .Item(2).SyntaxPosition = 6
            .Item(2).Index = 2
            .Item(2).SubCommandsCollection = InitializeNetshRemoteAccessDiagnosticsSetRASTracingData()

            .Item(3).DisplayName = "Security logging"
            .Item(3).FullName = "Security Event Logging"
            .Item(3).Switch = "securityeventlog"
            .Item(3).SyntaxPosition = 6
            .Item(3).Index = 3
            .Item(3).SubCommandsCollection = InitializeNetshRemoteAccessDiagnosticsSetSecurityEventLogData()

            .Item(4).DisplayName = "Trace facilities"
            .Item(4).FullName = "Extended Tracing for all Components"
            .Item(4).Switch = "tracefacilities"
            .Item(4).SyntaxPosition = 6
            .Item(4).Index = 4
            .Item(4).SubCommandsCollection = InitializeNetshRemoteAccessDiagnosticsSetTraceFacilitiesData()

            ' >>>>>>>>>>> (the following item RRAS log level is an exception, to accomplish this, we must set globalNextSyntaxPosition_ which is used for
            '                      synchronizing syntax positions accross all command items in the items collections within an itemgroup
            '                      to the syntax position of the leaf.item below containing the subcommand)
            ''' ******************************************************************************************************************************
            globalNextSyntaxPosition_ = 6
            ''' ******************************************************************************************************************************
            .Item(5).DisplayName = "RRAS Log level"
            .Item(5).FullName = "Global Log Level for RRAS"
            .Item(5).Switch = "loglevel"
            ' Keep this equal to the value given to globalNextSyntaxPosition_ just above. Both are
            ' 6.
            .Item(5).SyntaxPosition = 6
            .Item(5).Index = 5
            .Item(5).SubCommandsCollection = InitializeNetshRemoteAccessDiagnosticsSetLogLevelData()

            ' Help stays in the last slot. Its Index, 6, matches the final array slot, as Index
            ' does for every item here.
            .Item(6).DisplayName = "Help"
            .Item(6).Switch = "?"
            .Item(6).SyntaxPosition = 6
            .Item(6).Index = 6
            .Item(6).ExecuteOnDBLClick = True ' this will prompt help to appear on a double-click of this parent command item

        End With
    End Function

End Module
