Option Strict Off
Option Explicit On
''' <summary>
''' Top-level choices for the diagnostics context are dump, set and show, plus help. Only one of
''' them can be selected at a time.
''' </summary>
Module RemoteAccess_Diagnostics
    ''
    '' Name:      InitializeNetshRemoteAccessDiagnosticsData
    ''
    '' Purpose:   Initializes the parent command data.
    ''
    '' Input:     None
    ''
    '' Returns:   The initialized command item collection
    ''
    Public Function InitializeNetshRemoteAccessDiagnosticsData() As MyCommandItemCollection
        With InitializeNetshRemoteAccessDiagnosticsData
            ' Bound 3 gives slots 0 to 3, which matches Count 4.
            .Item = New MyCommandItem(3) {} ' this collection contains 4 items (the help item is included)
            .Count = 4 ' count (includes help and excludes sub-collection items)
            .ExtractDataOfSelectedItemOnly = True ' only one item can be selected at time
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh RemoteAccess"

            .Item(0).DisplayName = "Dump"
            .Item(0).FullName = "Display Configuration Script"
            .Item(0).Switch = "dump"
            ' These choices sit at syntax position 4. The set and show lists below place their own
            ' choices at 6.
            .Item(0).SyntaxPosition = 4
            .Item(0).Index = 0
            .Item(0).ExecuteOnDBLClick = True
            ' Dump has no sub-collection. It is a leaf that runs on double-click.
            .Item(0).IsLeaf = True

            .Item(1).DisplayName = "Set"
            .Item(1).FullName = "Set Configuration"
            .Item(1).Switch = "set"
            .Item(1).SyntaxPosition = 4
            .Item(1).Index = 1
            .Item(1).SubCommandsCollection = InitializeNetshRemoteAccessDiagnosticsSetData()

            .Item(2).DisplayName = "Show"
            .Item(2).FullName = "Show Information"
            .Item(2).Switch = "show"
            .Item(2).SyntaxPosition = 4
            .Item(2).Index = 2
            .Item(2).SubCommandsCollection = InitializeNetshRemoteAccessDiagnosticsShowData()

            .Item(3).DisplayName = "Help"
            .Item(3).Switch = "?"
            .Item(3).SyntaxPosition = 4
            .Item(3).Index = 3
            .Item(3).ExecuteOnDBLClick = True ' this will prompt help to appear on a double-click of this parent command item

        End With
    End Function

End Module
