''' <summary>
''' Builds the top menu page for the WINS server commands as a five-entry collection: Check, Delete,
''' Dump, Initiate replication and a help entry. Each command entry gets its sub-page by calling the
''' matching builder in a sibling module while this page is filled. So one call here builds the
''' whole nested tree in one pass, depth first, with new item arrays each time. The menu sets
''' ExtractDataOfSelectedItemOnly, while the leaf pages it reaches clear that flag and set
''' IsEndOfBranch instead.
''' </summary>
Module WINS_Server
    Public Function InitializeNetshWINSServerData() As MyCommandItemCollection
        Dim NetshWINSServerCollection As MyCommandItemCollection
        With NetshWINSServerCollection
            ' The array bound is the last index, so (4) makes five slots, 0 to 4; Count is kept
            ' equal to that length, and each entry's Index matches its slot.
            .Item = New MyCommandItem(4) {}
            .Count = 5
            .ExtractDataOfSelectedItemOnly = True
            ' -1 lies outside the slot range 0 to 4, so no entry is marked selected when the page
            ' is built.
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh WINS Server"
            '
            ' Check
            '
            .Item(0).DisplayName = "Check"
            .Item(0).FullName = "Checks the consistency of the WINS database"
            .Item(0).Switch = "check"
            .Item(0).SyntaxPosition = 5
            .Item(0).Index = 0
            ' Check is flagged both to run on double-click and as a leaf, yet it still carries the
            ' sub-page built below; Delete and Dump set neither flag.
            .Item(0).ExecuteOnDBLClick = True
            .Item(0).IsLeaf = True
            .Item(0).SubCommandsCollection = InitializeNetshWINSServerCheckData()
            '
            ' Delete
            '
            .Item(1).DisplayName = "Delete"
            .Item(1).FullName = "Delete information about WINS servers and records in WINS database"
            .Item(1).Switch = "delete"
            .Item(1).SyntaxPosition = 5
            .Item(1).Index = 1
            .Item(1).SubCommandsCollection = InitializeNetshWINSServerDeleteData()
            '
            ' Dump
            '
            .Item(2).DisplayName = "Dump"
            .Item(2).FullName = "Dumps the configuration settings of a WINS server"
            .Item(2).Switch = "dump"
            .Item(2).SyntaxPosition = 5
            .Item(2).Index = 2
            .Item(2).SubCommandsCollection = InitializeNetshWINSServerDumpData()
            '
            ' Initiate replication
            '
            .Item(3).DisplayName = "Initiate replication"
            .Item(3).FullName = "Initiates the starting of replication to or from a WINS server"
            .Item(3).Switch = "initiate replication"
            .Item(3).SyntaxPosition = 5
            .Item(3).Index = 3
            .Item(3).ExecuteOnDBLClick = True
            .Item(3).IsLeaf = True
            ' This entry takes its sub-page from the builder in WINS_Server_Initiate_Backup, which
            ' offers dir= and type= fields.
            .Item(3).SubCommandsCollection = InitializeNetshWINSServerInitiateBackupData()
            '
            ' Help
            '
            .Item(4).DisplayName = "Help"
            .Item(4).Switch = "/?"
            .Item(4).SyntaxPosition = 5
            .Item(4).Index = 4
            .Item(4).ExecuteOnDBLClick = True
            ' The help entry has no sub-page; IsHelpItem and the shared help colour set it apart
            ' from the command entries.
            .Item(4).PermanentBgColor = globalHelpItemBackgroundColoR_
            .Item(4).IsHelpItem = True
        End With
        Return NetshWINSServerCollection
    End Function ' InitializeNetshWINSServerData
End Module
