''' <summary>
''' Builds the ten-entry menu of WINS server initiate actions as one MyCommandItemCollection and
''' returns it. Each entry carries a short label, a longer description, the command word in Switch
''' and a syntax position. Entries that take arguments get a child collection from their own builder
''' function, so the whole sub-tree is built at once, before this function returns. Backup,
''' replicate and scavenge are flagged as leaves. The collection is marked so that only the selected
''' entry's data is extracted.
''' </summary>
Module WINS_Server_Initiate
    Function InitializeNetshWINSServerInitiateData() As MyCommandItemCollection
        Dim MyCmdItmCol As New MyCommandItemCollection
        ' ReDim takes the upper bound, so Item(9) gives ten slots, indices 0 to 9. Count below
        ' must stay equal to this length whenever an entry is added or removed.
        ReDim MyCmdItmCol.Item(9)
        With MyCmdItmCol

            .Count = 10
            .ExtractDataOfSelectedItemOnly = True
            ' -1 lies outside the 0 to 9 index range, so no entry counts as selected when the
            ' collection is first returned.
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh WINS Server Initiate"

            .Item(0).DisplayName = "Backup"
            .Item(0).FullName = "Initiate backup of the WINS database"
            .Item(0).Switch = "backup"
            .Item(0).syntaxposition = 5
            ' Each Index repeats the element's own array position. Keep them equal if entries are
            ' reordered.
            .Item(0).Index = 0
            .Item(0).ExecuteOnDBLClick = True
            .Item(0).IsLeaf = True
            ' Backup is flagged as a leaf but still gets a child collection, built here by its own
            ' builder call.
            .Item(0).SubCommandsCollection = InitializeNetshWINSServerInitiateBackupData()

            .Item(1).DisplayName = "Import"
            .Item(1).FullName = "Initiate the import of static mappings from an Lmhosts file"
            .Item(1).Switch = "import"
            .Item(1).syntaxposition = 5
            .Item(1).Index = 1
            .Item(1).SubCommandsCollection = InitializeNetshWINSServerInitiateImportData()

            .Item(2).DisplayName = "Pull"
            .Item(2).FullName = "Initiate and send a pull trigger to another WINS server"
            .Item(2).Switch = "pull"
            .Item(2).syntaxposition = 5
            .Item(2).Index = 2
            .Item(2).SubCommandsCollection = InitializeNetshWINSServerInitiatePullData()

            .Item(3).DisplayName = "Pull range"
            .Item(3).FullName = "Initiate and pull a range of records from another WINS server"
            .Item(3).Switch = "pullrange"
            .Item(3).syntaxposition = 5
            .Item(3).Index = 3
            .Item(3).SubCommandsCollection = InitializeNetshWINSServerInitiatePullRangeData()

            .Item(4).DisplayName = "Push"
            .Item(4).FullName = "Initiate and send a push trigger to another WINS server."
            .Item(4).Switch = "push"
            .Item(4).syntaxposition = 5
            .Item(4).Index = 4
            .Item(4).SubCommandsCollection = InitializeNetshWINSServerInitiatePushData()

            .Item(5).DisplayName = "Replicate"
            .Item(5).FullName = "Initiate and force an immediate replication of the database with replication partners"
            .Item(5).Switch = "replicate"
            .Item(5).syntaxposition = 5
            .Item(5).Index = 5
            ' Replicate, and scavenge further down, take no arguments, so neither gets a child
            ' collection. Both carry only the leaf and double-click flags.
            .Item(5).ExecuteOnDBLClick = True
            .Item(5).IsLeaf = True


            .Item(6).DisplayName = "Restore"
            .Item(6).FullName = "Initiate the restoration of the WINS database from a directory and file at the specified WINS server"
            .Item(6).Switch = "restore"
            .Item(6).syntaxposition = 5
            .Item(6).Index = 6
            .Item(6).SubCommandsCollection = InitializeNetshWINSServerInitiateRestoreData()

            .Item(7).DisplayName = "Scavenge"
            .Item(7).FullName = "Initiate the scavenging of the WINS database "
            .Item(7).Switch = "scavenge"
            .Item(7).syntaxposition = 5
            .Item(7).Index = 7
            .Item(7).ExecuteOnDBLClick = True
            .Item(7).IsLeaf = True

            .Item(8).DisplayName = "Search"
            .Item(8).FullName = "Initiate a search for the specified record name in the WINS database"
            .Item(8).Switch = "search"

            .Item(8).syntaxposition = 5
            .Item(8).Index = 8
            .Item(8).SubCommandsCollection = InitializeNetshWINSServerInitiateSearchData()

            ' The help entry differs from the others: its switch is the bare "?", its position is
            ' 6 rather than 5, it has no FullName, and it is not flagged as a leaf.
            .Item(9).DisplayName = "help"
            .Item(9).Switch = "?"
            .Item(9).syntaxposition = 6
            .Item(9).Index = 9
            .Item(9).ExecuteOnDBLClick = True


        End With

        Return MyCmdItmCol

    End Function


End Module
