' Builds the Delete level under RemoteAccess IP as three items at syntax position 6, two deeper
' than the parent level's 4. Range takes its parameter collection from the Delete Range module.
' Pool and Help have no children and execute on double-click.
Option Explicit On
Friend Module RemoteAccess_IP_Delete
#Region "Uninitialized Global Variables"

#End Region

    Friend Function InitializeNetshRemoteAccessIPDeleteData() As MyCommandItemCollection
        With InitializeNetshRemoteAccessIPDeleteData
            'Range
            'Pool
            'Help or -?
            'REQUIRED: sets size of array-objects.
            .Item = New MyCommandItem(0 To 2) {}
            ' Count must match the three slots allocated above (indices 0 to 2), and each item's
            ' Index mirrors its array position.
            .Count = 3
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh RemoteAccess IP Delete"

            .Item(0).DisplayName = "Range"          'REQUIRED
            .Item(0).FullName = "Delete a Range from Static IP Address Pool"
            .Item(0).Switch = "range"
            .Item(0).SyntaxPosition = 6  ' ## RA_IP_Delete_ ##
            .Item(0).Index = 0
            .Item(0).SubCommandsCollection = RemoteAccess_IP_Delete_Range.InitializeNetshRemoteAccessIPDeleteRangeData()

            .Item(1).DisplayName = "Pool"
            .Item(1).FullName = "Delete All Ranges from Static IP Address Pool"
            .Item(1).Switch = "pool"
            .Item(1).SyntaxPosition = 6  ' ## RA_IP_Delete_ ##
            .Item(1).Index = 1
            ' Pool takes no parameters, so it is marked as a leaf that runs directly on
            ' double-click.
            .Item(1).ExecuteOnDBLClick = True
            .Item(1).IsLeaf = True

            .Item(2).DisplayName = "Help"
            .Item(2).Switch = "?"
            .Item(2).SyntaxPosition = 6  ' ## RA_IP_Delete_ ##
            .Item(2).Index = 2
            .Item(2).ExecuteOnDBLClick = True
        End With
    End Function


#Region "Uninitialized"

#End Region
End Module
