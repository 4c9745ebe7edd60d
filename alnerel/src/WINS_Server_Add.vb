''' <summary>
''' Builds the branch menu under WINS server add, with four subcommands and a help entry. Each
''' subcommand's option list comes from calling its own initializer while this collection is filled.
''' Building this menu therefore builds the whole subtree beneath it at once.
''' </summary>
Module WINS_Server_Add
    Public Function InitializeNetshWINSServerAddData() As MyCommandItemCollection
        ' Filled as a local and assigned to the function result at the end, while the sibling
        ' initializers fill the result variable directly.
        Dim k As MyCommandItemCollection
        With k
            ReDim .Item(4)
            ' Count 5 pairs with ReDim .Item(4), upper bound 4, so the slots are 0 to 4 and each
            ' item's Index equals its slot.
            .Count = 5
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh WINS Server Add"

            .Item(0).DisplayName = "Name"
            .Item(0).FullName = "Add a name record to the database"
            .Item(0).Switch = "name"
            .Item(0).SyntaxPosition = 5

            .Item(0).Index = 0

            .Item(0).SubCommandsCollection = InitializeNetshWINSServerAddNameData()

            .Item(1).DisplayName = "Partner"
            .Item(1).FullName = "Add a replication partner to the list of replication partners "
            .Item(1).Switch = "partner"
            .Item(1).SyntaxPosition = 5
            .Item(1).Index = 1
            .Item(1).SubCommandsCollection = InitializeNetshWINSServerAddPartnerData()

            .Item(2).DisplayName = "PG server"
            .Item(2).FullName = "Add a list of Persona Grata servers"
            .Item(2).Switch = "pgserver"
            .Item(2).SyntaxPosition = 5
            .Item(2).Index = 2
            .Item(2).SubCommandsCollection = InitializeNetshWINSServerAddPGServerData()

            .Item(3).DisplayName = "PNG server"
            .Item(3).FullName = "Add a list of Persona Non Grata (PNG) servers "
            .Item(3).Switch = "pngserver"
            .Item(3).SyntaxPosition = 5
            .Item(3).Index = 3
            .Item(3).SubCommandsCollection = InitializeNetshWINSServerAddPNGServerData()

            ' The help entry has no subcommand collection and sits at SyntaxPosition 6, one past
            ' the subcommands' 5.
            .Item(4).DisplayName = "help"

            .Item(4).Switch = "?"

            .Item(4).SyntaxPosition = 6
            .Item(4).Index = 4
            .Item(4).ExecuteOnDBLClick = True


        End With
        InitializeNetshWINSServerAddData = k

    End Function
End Module
