''' <summary>
''' Builds the Check sub-menu reached from the top WINS server page: Database, Name, Version and a
''' help entry. Database, Name and Version each take their sub-page from their own builder, called
''' while this page is filled. Only Database is marked both to run on double-click and as a leaf.
''' </summary>
Module WINS_Server_Check
    Public Function InitializeNetshWINSServerCheckData() As MyCommandItemCollection
        Dim NetshWINSServerCheckCollection As MyCommandItemCollection
        With NetshWINSServerCheckCollection
            ' Bound 3 gives four slots, which matches Count = 4 and the Index values 0 to 3.
            .Item = New MyCommandItem(3) {}
            .Count = 4
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh WINS Server Check"
            '
            ' Database item
            '
            .Item(0).DisplayName = "Database"
            .Item(0).FullName = "Check the consistency of the WINS database"
            .Item(0).Switch = "database"
            .Item(0).SyntaxPosition = 5
            .Item(0).Index = 0
            .Item(0).ExecuteOnDBLClick = True
            .Item(0).IsLeaf = True
            .Item(0).SubCommandsCollection = InitializeNetshWINSServerCheckDatabaseData()
            '
            ' Check/Name item
            '
            .Item(1).DisplayName = "Name"
            .Item(1).FullName = "Check a list of name records against a specified set of WINS servers"
            .Item(1).Switch = "name"
            .Item(1).SyntaxPosition = 5
            .Item(1).Index = 1
            .Item(1).SubCommandsCollection = InitializeNetshWINSServerCheckNameData()
            '
            ' Check/Version item
            '
            .Item(2).DisplayName = "Version"
            .Item(2).FullName = "Check the consistency of version ID numbers for WINS record owners in the WINS database"
            .Item(2).Switch = "version"
            .Item(2).SyntaxPosition = 5
            .Item(2).Index = 2
            ' All three command entries sit at SyntaxPosition 5, the same level as the top menu,
            ' while the fields on their forms start at 6.
            .Item(2).SubCommandsCollection = InitializeNetshWINSServerCheckVersionData()
            '
            ' Check/Help item 
            '
            .Item(3).DisplayName = "help"
            ' This help entry uses '?' rather than '/?' and sits at SyntaxPosition 6 instead of 5.
            ' It also leaves IsHelpItem and the help colour unset, unlike the help entries on the
            ' leaf pages.
            .Item(3).Switch = "?"
            .Item(3).SyntaxPosition = 6
            .Item(3).Index = 3
            .Item(3).ExecuteOnDBLClick = True
        End With
        Return NetshWINSServerCheckCollection
    End Function ' InitializeNetshWINSServerCheckData
End Module ' WINS_Server_Check
