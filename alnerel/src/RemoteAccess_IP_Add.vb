' Builds the selector under the remote access IP add command, holding a range entry and a help
' entry, of which one is chosen. The range entry's option collection is built at once by calling
' its initializer.
Option Strict Off
Option Explicit On
Module RemoteAccess_IP_Add
    ''
    '' Name:      InitializeNetshRemoteAccessIPAddData
    ''
    '' Purpose:   Initializes the command selector data.
    ''
    '' Input:     None
    ''
    '' Returns:   The initialized command item collection
    ''
    Public Function InitializeNetshRemoteAccessIPAddData() As MyCommandItemCollection
        With InitializeNetshRemoteAccessIPAddData
            ' An upper bound of 1 gives two slots, matching Count 2, and both entries sit at
            ' syntax position 6.
            .Item = New MyCommandItem(1) {}
            .Count = 2
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh RemoteAccess IP Add"

            .Item(0).DisplayName = "Range"
            .Item(0).FullName = "Add Range to Static IP Address Pool"
            .Item(0).Switch = "range"
            .Item(0).SyntaxPosition = 6
            .Item(0).Index = 0
            .Item(0).SubCommandsCollection = InitializeNetshRemoteAccessIPAddRangeData()

            .Item(1).DisplayName = "Help"
            .Item(1).Switch = "?"
            .Item(1).SyntaxPosition = 6
            .Item(1).Index = 1
            .Item(1).ExecuteOnDBLClick = True

        End With
    End Function
End Module
