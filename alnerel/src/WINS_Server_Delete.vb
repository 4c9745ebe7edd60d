''' <summary>
''' Builds the Delete sub-menu with seven slots: Name, Owners, Partner, PG server, PNG server,
''' Records and a help entry. Each command entry fills its sub-page by calling its leaf builder
''' while this page is built, so the whole Delete branch comes out of one call. Only Partner is
''' flagged to run on double-click and as a leaf.
''' </summary>
Module WINS_Server_Delete
    Public Function InitializeNetshWINSServerDeleteData() As MyCommandItemCollection
        Dim NetshWINSServerDeleteCollection As MyCommandItemCollection
        With NetshWINSServerDeleteCollection
            ' Bound 6 gives seven slots, 0 to 6, which matches Count and each entry's Index.
            .Item = New MyCommandItem(6) {}
            .Count = 7
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh WINS Server Delete"
            '
            ' Delete/Name item
            '
            .Item(0).DisplayName = "Name"
            .Item(0).FullName = "Delete a registered name from the WINS server database"
            .Item(0).Switch = "name"
            ' Every command entry in this menu sits at SyntaxPosition 5, the same level as the
            ' top-level entries, while the fields on the leaf forms start at 6.
            .Item(0).SyntaxPosition = 5
            .Item(0).Index = 0
            .Item(0).SubCommandsCollection = InitializeNetshWINSServerDeleteNameData()
            '
            ' Delete/Owners item
            '
            .Item(1).DisplayName = "Owners"
            .Item(1).FullName = "Delete or tombstones a list of owners and their records from database "
            .Item(1).Switch = "owners"
            .Item(1).SyntaxPosition = 5
            .Item(1).Index = 1
            .Item(1).SubCommandsCollection = InitializeNetshWINSServerDeleteOwnersData()
            '
            ' Delete/Partner item
            '
            .Item(2).DisplayName = "Partner"
            .Item(2).FullName = "Delete either all replication partners or a specified replication partner from the list of replication partners "
            .Item(2).Switch = "partner"
            .Item(2).SyntaxPosition = 5
            .Item(2).Index = 2
            ' Partner alone in this menu is flagged to run on double-click and as a leaf, though
            ' it still carries its own form below.
            .Item(2).ExecuteOnDBLClick = True
            .Item(2).IsLeaf = True
            .Item(2).SubCommandsCollection = InitializeNetshWINSServerDeletePartnerData()
            '
            ' Delete/PGServer item
            '
            .Item(3).DisplayName = "PG server"
            .Item(3).FullName = "Delete all or specific Persona Grata servers from the list of PG servers "
            .Item(3).Switch = "pgserver"
            .Item(3).SyntaxPosition = 5
            .Item(3).Index = 3
            ' The PG and PNG entries get near-identical forms, each with one required servers=
            ' field in group 50 and a help entry.
            .Item(3).SubCommandsCollection = InitializeNetshWINSServerDeletePGServerData()
            '
            ' Delete/PNGServer item
            '
            .Item(4).DisplayName = "PNG server"
            .Item(4).FullName = "Delete all or specific Persona Non Grata servers servers from the list of PNG servers"
            .Item(4).Switch = "pngserver"
            .Item(4).SyntaxPosition = 5
            .Item(4).Index = 4
            .Item(4).SubCommandsCollection = InitializeNetshWINSServerDeletePNGServerData()
            '
            ' Delete/records item
            '
            .Item(5).DisplayName = "Records"
            .Item(5).FullName = "Delete all records or a set of records from the current WINS server or mark records as tombstoned"
            .Item(5).Switch = "records"
            .Item(5).SyntaxPosition = 5
            .Item(5).Index = 5
            .Item(5).SubCommandsCollection = InitializeNetshWINSServerDeleteRecordsData()
            '
            ' Delete/Help item 
            '
            .Item(6).DisplayName = "help"
            ' As on the Check page, this help entry uses '?' at position 6 and leaves out
            ' IsHelpItem and the help colour.
            .Item(6).Switch = "?"
            .Item(6).SyntaxPosition = 6
            .Item(6).Index = 6
            .Item(6).ExecuteOnDBLClick = True
        End With
        Return NetshWINSServerDeleteCollection
    End Function ' InitializeNetshWINSServerDeleteData
End Module ' WINS_Server_Delete
