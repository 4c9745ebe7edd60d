''' <summary>
''' Builds the nine-entry menu under netsh WINS server, where each entry pairs a label and
''' description with the keyword used at syntax position 4. Six entries (add, check, delete, init,
''' set, show) get sub-menus from the WINS_Server_* modules, and all six are built while this
''' function runs. Dump and reset statistics are marked IsLeaf and run on double-click, and help
''' closes the list at index 8.
''' </summary>
Module WINS_Server
    Public Function InitializeNetshWINSServerData() As MyCommandItemCollection
        ' The With block fills the function's implicit return variable, which is returned when the
        ' function ends.
        With InitializeNetshWINSServerData
            ' Upper bound 8 gives nine slots, indices 0 to 8, so adding an entry means changing
            ' this bound, Count and the new entry's Index together.
            .Item = New MyCommandItem(8) {}
            .Count = 9
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1 'no item selected
            .ParentName = "Netsh WINS Server"

            .Item(0).DisplayName = "Add"
            .Item(0).FullName = "Add Configuration Entry"
            .Item(0).Switch = "add"
            ' Position 4 is one more than the 3 used by the parent WINS menu, and the show menu
            ' below uses 5.
            .Item(0).SyntaxPosition = 4
            .Item(0).Index = 0
            .Item(0).SubCommandsCollection = WINS_Server_Add.InitializeNetshWINSServerAddData

            .Item(1).DisplayName = "Check"
            .Item(1).FullName = "consistency check "
            .Item(1).Switch = "check"
            .Item(1).SyntaxPosition = 4
            .Item(1).Index = 1
            .Item(1).SubCommandsCollection = WINS_Server_Check.InitializeNetshWINSServerCheckData

            .Item(2).DisplayName = "Delete"
            .Item(2).FullName = "Delete Configuration Entry"
            .Item(2).Switch = "delete"
            .Item(2).SyntaxPosition = 4
            .Item(2).Index = 2
            .Item(2).SubCommandsCollection = WINS_Server_Delete.InitializeNetshWINSServerDeleteData

            .Item(3).DisplayName = "Dump"
            .Item(3).FullName = "Display Configuration Script"
            .Item(3).Switch = "dump"
            .Item(3).SyntaxPosition = 4
            .Item(3).Index = 3
            .Item(3).ExecuteOnDBLClick = True
            .Item(3).IsLeaf = True

            .Item(4).DisplayName = "Initiate"
            .Item(4).FullName = "Initiate an operation"
            .Item(4).Switch = "init"
            .Item(4).SyntaxPosition = 4
            .Item(4).Index = 4
            .Item(4).SubCommandsCollection = WINS_Server_Initiate.InitializeNetshWINSServerInitiateData

            .Item(5).DisplayName = "ResetStatistics"
            .Item(5).FullName = "Reset the statistics for the local WINS server"
            .Item(5).Switch = "reset statistics"
            ' One Switch string carries both words of this command.
            .Item(5).SyntaxPosition = 4
            .Item(5).Index = 5
            .Item(5).ExecuteOnDBLClick = True
            .Item(5).IsLeaf = True

            ''call the SET context
            .Item(6).DisplayName = "Set"
            .Item(6).FullName = "Set Configuration Entry"
            .Item(6).Switch = "set"
            .Item(6).SyntaxPosition = 4
            .Item(6).Index = 6
            .Item(6).SubCommandsCollection = WINS_Server_Set.InitializeNetshWINSServerSetData

            ''call the SHOW context
            .Item(7).DisplayName = "Show"
            .Item(7).FullName = "Show Configuration Information"
            .Item(7).Switch = "show"
            .Item(7).SyntaxPosition = 4
            .Item(7).Index = 7
            .Item(7).SubCommandsCollection = WINS_Server_Show.InitializeNetshWINSServerShowData

            .Item(8).DisplayName = "help"
            .Item(8).Switch = "?"
            ' Help uses position 5, one past the other entries here.
            .Item(8).SyntaxPosition = 5
            .Item(8).Index = 8
            .Item(8).ExecuteOnDBLClick = True
        End With
    End Function
End Module
