' Builds the selector level under the diagnostics show command, an eleven-entry collection from
' which the user picks one report kind. The entries for all, configuration, installation, logs and
' RAS tracing own a SubCommandsCollection, and each one is filled by calling its initializer while
' this function runs, so one call builds the whole subtree. The remaining leaf entries run on a
' double-click instead. Every entry sits at syntax position 6, and help is kept in the last slot.
Option Strict Off
Option Explicit On
Module RemoteAccess_Diagnostics_Show
    ''
    '' Name:      InitializeNetshRemoteAccessDiagnosticsShowData
    ''
    '' Purpose:   Initializes the command selector data.
    ''
    '' Input:     None
    ''
    '' Returns:   The initialized command item collection
    ''
    Public Function InitializeNetshRemoteAccessDiagnosticsShowData() As MyCommandItemCollection
        ' Fills the function's implicit return variable in place, and the caller receives the
        ' finished collection when the function ends.
        With InitializeNetshRemoteAccessDiagnosticsShowData
            ' An upper bound of 10 gives eleven slots, indices 0 to 10, which must agree with
            ' Count on the next line and with the Index values set below.
            .Item = New MyCommandItem(10) {}
            .Count = 11
            .ExtractDataOfSelectedItemOnly = True
            ' -1 lies outside 0..10, so no entry starts out selected.
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh RemoteAccess Diagnostics Show"

            .Item(0).DisplayName = "All"
            .Item(0).FullName = "Remote Access Diagnostics Report"
            .Item(0).Switch = "all"
            .Item(0).SyntaxPosition = 6
            .Item(0).Index = 0
            ' Calling the child initializer here builds its six-option collection at once,
            ' together with this selector.
            .Item(0).SubCommandsCollection = InitializeNetshRemoteAccessDiagnosticsShowAllData()

            .Item(1).DisplayName = "CM tracing"
            .Item(1).FullName = "Connection Manager Logging"
            .Item(1).Switch = "cmtracing"
            .Item(1).SyntaxPosition = 6
            .Item(1).Index = 1
            ' Leaf entries such as this one have IsLeaf and ExecuteOnDBLClick set and no child
            ' collection, so there are no options to fill in before they run.
            .Item(1).ExecuteOnDBLClick = True
            .Item(1).IsLeaf = True


            .Item(2).DisplayName = "Configuration"
            .Item(2).FullName = "Configuration Information"
            .Item(2).DisplayName = "Configuration"
            .Item(2).Switch = "configuration"
            .Item(2).SyntaxPosition = 6
            .Item(2).Index = 2
            .Item(2).SubCommandsCollection = InitializeNetshRemoteAccessDiagnosticsShowConfigurationData()


            .Item(3).DisplayName = "Installation"
            .Item(3).FullName = "Installation Information"
            .Item(3).Switch = "installation"
            .Item(3).SyntaxPosition = 6
            .Item(3).Index = 3
            .Item(3).SubCommandsCollection = InitializeNetshRemoteAccessDiagnosticsShowInstallationData()


            .Item(4).DisplayName = "Logs"
            .Item(4).FullName = "All Logs"
            .Item(4).Switch = "logs"
            .Item(4).SyntaxPosition = 6
            .Item(4).Index = 4
            .Item(4).SubCommandsCollection = InitializeNetshRemoteAccessDiagnosticsShowLogsData()

            .Item(5).DisplayName = "Modem tracing"
            .Item(5).FullName = "Tracing of Modem Settings and Messages"
            .Item(5).Switch = "modemtracing"
            .Item(5).SyntaxPosition = 6
            .Item(5).Index = 5
            .Item(5).ExecuteOnDBLClick = True
            .Item(5).IsLeaf = True

            .Item(6).DisplayName = "RAS tracing"
            .Item(6).FullName = "Extended Tracing for Components"
            .Item(6).Switch = "rastracing"
            .Item(6).SyntaxPosition = 6
            .Item(6).Index = 6
            .Item(6).ExecuteOnDBLClick = True
            .Item(6).IsLeaf = True
            ' Unlike the other leaf entries, this one is marked as a leaf that runs on
            ' double-click and also carries the component option collection.
            .Item(6).SubCommandsCollection = InitializeNetshRemoteAccessDiagnosticsShowRASTracingData()

            .Item(7).DisplayName = "Security Logging"
            .Item(7).FullName = "Security Event Log"
            .Item(7).Switch = "securityeventlog"
            .Item(7).SyntaxPosition = 6
            .Item(7).Index = 7
            .Item(7).ExecuteOnDBLClick = True
            .Item(7).IsLeaf = True

            .Item(8).DisplayName = "Trace facilities"
            .Item(8).FullName = "Extended Tracing for All Components"
            .Item(8).Switch = "tracefacilities"
            .Item(8).SyntaxPosition = 6
            .Item(8).Index = 8
            .Item(8).ExecuteOnDBLClick = True
            .Item(8).IsLeaf = True

            .Item(9).DisplayName = "RRAS log level"
            .Item(9).FullName = "Global Log Level for RRAS"
            .Item(9).Switch = "loglevel"
            .Item(9).SyntaxPosition = 6
            .Item(9).Index = 9
            ' Set to run on double-click, but not marked IsLeaf and given no child collection.
            .Item(9).ExecuteOnDBLClick = True

            ' Help uses the plain ? switch at the same position 6 and takes the last index, 10, so
            ' Count 11 covers it.
            .Item(10).DisplayName = "Help"
            .Item(10).Switch = "?"
            .Item(10).SyntaxPosition = 6
            .Item(10).Index = 10
            .Item(10).ExecuteOnDBLClick = True
        End With
    End Function
End Module
