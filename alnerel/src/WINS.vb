''' <summary>
''' Builds the three-entry menu for the netsh WINS context: dump, server and help. The server
''' entry's sub-menu is built by WINS_Server while this function runs, so one call fills the whole
''' WINS branch.
''' </summary>
Module WINS

    Public Function InitializeNetshWINSData() As MyCommandItemCollection
        With InitializeNetshWINSData
            ' Upper bound 2 gives three elements, indices 0 to 2, matching the Count of 3.
            .Item = New MyCommandItem(2) {}
            .Count = 3
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1 ' no value was selected
            .ParentName = "Netsh WINS"

            .Item(0).DisplayName = "Dump"
            .Item(0).FullName = "Display Configuration Script"
            .Item(0).Switch = "dump"
            .Item(0).SyntaxPosition = 3
            .Item(0).Index = 0
            .Item(0).ExecuteOnDBLClick = True

            .Item(1).DisplayName = "Server"
            .Item(1).FullName = "WINS Server context"
            .Item(1).Switch = "server"
            .Item(1).SyntaxPosition = 3
            .Item(1).Index = 1
            .Item(1).SubCommandsCollection = WINS_Server.InitializeNetshWINSServerData

            .Item(2).DisplayName = "help"
            .Item(2).Switch = "?"
            .Item(2).SyntaxPosition = 3
            .Item(2).Index = 2
            .Item(2).ExecuteOnDBLClick = True
        End With
    End Function
End Module
