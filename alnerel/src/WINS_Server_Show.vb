''' <summary>
''' Builds the fifteen-entry menu under netsh WINS server show, with every entry at syntax position
''' 5 except help at 6. Every entry except help is either marked as a double-click leaf, or given a
''' sub-menu built by a WINS_Server_Show_* module, or both. Those sub-menus are built at once while
''' this function runs, so one call builds the whole show branch. CurrentlySelectedItemIndex starts
''' at -1 so that no entry is chosen until one is picked.
''' </summary>
Module WINS_Server_Show

    Public Function InitializeNetshWINSServerShowData() As MyCommandItemCollection
        ' The With block fills the function's implicit return variable, which is returned when the
        ' function ends.
        With InitializeNetshWINSServerShowData
            ' Upper bound 14 gives fifteen slots, so the Count below and every Index from 0 to 14
            ' have to stay in step when entries are added or removed.
            .Item = New MyCommandItem(14) {}
            .Count = 15
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1 'no item selected
            .ParentName = "Netsh WINS Server Show"

            .Item(0).DisplayName = "Browser"
            .Item(0).FullName = "all active domain browser [1Bh] records"
            .Item(0).Switch = "browser"
            ' Position 5 is one past the 4 used by the WINS server menu and two past the 3 used by
            ' the WINS menu.
            .Item(0).SyntaxPosition = 5
            .Item(0).Index = 0
            .Item(0).ExecuteOnDBLClick = True
            .Item(0).IsLeaf = True

            .Item(1).DisplayName = "Database"
            .Item(1).FullName = "database and records for a partial or complete list of specified owner servers"
            .Item(1).Switch = "database"
            .Item(1).SyntaxPosition = 5
            .Item(1).Index = 1
            ' The database sub-menu is built here, at the time this menu is built, not when the
            ' entry is chosen.
            .Item(1).SubCommandsCollection = WINS_Server_Show_Database.InitializeNetshWINSServerShowDatabaseData

            .Item(2).DisplayName = "Information"
            .Item(2).FullName = "configuration information"
            .Item(2).Switch = "info"
            .Item(2).SyntaxPosition = 5
            .Item(2).Index = 2
            .Item(2).ExecuteOnDBLClick = True
            .Item(2).IsLeaf = True

            .Item(3).DisplayName = "Name"
            .Item(3).FullName = "Query and display detailed information for a specified record in the current WINS server database"
            .Item(3).Switch = "name"
            .Item(3).SyntaxPosition = 5
            .Item(3).Index = 3
            .Item(3).SubCommandsCollection = WINS_Server_Show_Name.InitializeNetshWINSServerShowNameData

            .Item(4).DisplayName = "Partner"
            .Item(4).FullName = "all pull partners, push partners, or pull and push partners "
            .Item(4).Switch = "partner"
            .Item(4).SyntaxPosition = 5
            .Item(4).Index = 4
            .Item(4).ExecuteOnDBLClick = True
            .Item(4).IsLeaf = True
            ' This entry both runs on double-click as a leaf and carries a sub-menu from
            ' WINS_Server_Show_Partner.
            .Item(4).SubCommandsCollection = WINS_Server_Show_Partner.InitializeNetshWINSServerShowPartnerData

            .Item(5).DisplayName = "Partner property"
            .Item(5).FullName = "default partner configuration information "
            .Item(5).Switch = "partnerproperties"
            .Item(5).SyntaxPosition = 5
            .Item(5).Index = 5
            .Item(5).ExecuteOnDBLClick = True
            .Item(5).IsLeaf = True

            .Item(6).DisplayName = "Pull partner cfg"
            .Item(6).FullName = "configuration information for a pull partner"
            .Item(6).Switch = "pullpartnerconfig"
            .Item(6).SyntaxPosition = 5
            .Item(6).Index = 6
            ' The pull and push partner configuration entries each get their own sub-menu module
            ' rather than sharing one.
            .Item(6).SubCommandsCollection = WINS_Server_Show_PullPartnerConfig.InitializeNetshWINSServerShowPullPartnerConfigData

            .Item(7).DisplayName = "Push partner cfg"
            .Item(7).FullName = "configuration information for a push partner"
            .Item(7).Switch = "pushpartnerconfig"
            .Item(7).SyntaxPosition = 5
            .Item(7).Index = 7
            .Item(7).SubCommandsCollection = WINS_Server_Show_PushPartnerConfig.InitializeNetshWINSServerShowPushPartnerConfigData

            .Item(8).DisplayName = "Rec by version"
            .Item(8).FullName = "Display a set of records for an owner, specified as a range of version IDs, and sort the records by version"
            .Item(8).Switch = "recbyversion"
            .Item(8).SyntaxPosition = 5
            .Item(8).Index = 8
            .Item(8).SubCommandsCollection = WINS_Server_Show_RecByVersion.InitializeNetshWINSServerShowRecByVersionData

            .Item(9).DisplayName = "Record count"
            .Item(9).FullName = "number of records owned by a specific WINS server"
            .Item(9).Switch = "reccount"
            .Item(9).SyntaxPosition = 5
            .Item(9).Index = 9
            .Item(9).SubCommandsCollection = WINS_Server_Show_RecordCount.InitializeNetshWINSServerShowRecordCountData

            .Item(10).DisplayName = "Server"
            .Item(10).FullName = "information for the WINS server"
            ' The keyword server also appears in the WINS menu at position 3. Here it sits at
            ' position 5, under show.
            .Item(10).Switch = "server"
            .Item(10).SyntaxPosition = 5
            .Item(10).Index = 10
            .Item(10).ExecuteOnDBLClick = True
            .Item(10).IsLeaf = True

            .Item(11).DisplayName = "Server stats"
            .Item(11).FullName = "statistics for the WINS server"
            ' The label reads Server stats, but the keyword written to the command is statistics.
            .Item(11).Switch = "statistics"
            .Item(11).SyntaxPosition = 5
            .Item(11).Index = 11
            .Item(11).ExecuteOnDBLClick = True
            .Item(11).IsLeaf = True

            .Item(12).DisplayName = "Version"
            .Item(12).FullName = "current maximum version counter"
            .Item(12).Switch = "version"
            .Item(12).SyntaxPosition = 5
            .Item(12).Index = 12
            .Item(12).ExecuteOnDBLClick = True
            .Item(12).IsLeaf = True

            .Item(13).DisplayName = "Version map"
            .Item(13).FullName = "owner ID to maximum version number mappings table"
            .Item(13).Switch = "versionmap"
            .Item(13).SyntaxPosition = 5
            .Item(13).Index = 13
            .Item(13).ExecuteOnDBLClick = True
            .Item(13).IsLeaf = True

            .Item(14).DisplayName = "help"
            .Item(14).Switch = "?"
            ' Help sits at position 6, one past the other entries, in the same way the WINS server
            ' menu puts its help one past its own.
            .Item(14).SyntaxPosition = 6
            .Item(14).Index = 14
            .Item(14).ExecuteOnDBLClick = True
        End With
    End Function
End Module
