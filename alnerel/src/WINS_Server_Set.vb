''' <summary>
''' Builds the Netsh WINS Server Set menu in a single call. It fills a fixed array of sixteen
''' entries, and each entry gets a short label, a longer description, the netsh subcommand word, a
''' syntax position and its own slot number. Fourteen entries get a child collection from a builder
''' in another module, so one call builds the whole tree beneath this menu. defaultparam in slot 3
''' is flagged as a leaf, and help in slot 15 has no child. The collection is set so that only the
''' selected entry is read, and it starts with no entry selected.
''' </summary>
Module WINS_Server_Set
    ''' <summary>
    ''' Builds the "Netsh WINS Server Set" menu of 16 subcommand entries. The function name serves
    ''' as the return variable, so every field set on it here is what the caller receives at End
    ''' Function.
    ''' </summary>
    Public Function InitializeNetshWINSServerSetData() As MyCommandItemCollection
        ' An upper bound of 15 gives slots 0 to 15, sixteen in all. Adding an entry means raising
        ' this bound and Count together.
        InitializeNetshWINSServerSetData.Item = New MyCommandItem(15) {}
        ' Kept equal to the 16 slots allocated above.
        InitializeNetshWINSServerSetData.Count = 16
        ' The entries here are alternative subcommands, so only the selected one is read. The Show
        ' field lists set this False instead.
        InitializeNetshWINSServerSetData.ExtractDataOfSelectedItemOnly = True
        ' -1 is no valid slot, so no entry starts out selected.
        InitializeNetshWINSServerSetData.CurrentlySelectedItemIndex = -1
        ' ParentName holds four words, Netsh WINS Server Set, and each subcommand switch below
        ' takes position 5, one past that count.
        InitializeNetshWINSServerSetData.ParentName = "Netsh WINS Server Set"
        ' Slot 0 sets the group of fields that the later entries repeat: label, description,
        ' switch word, position and slot number, then a child collection, a leaf flag or, for
        ' help, neither.
        InitializeNetshWINSServerSetData.Item(0).DisplayName = "Auto partner cfg"
        InitializeNetshWINSServerSetData.Item(0).FullName = "automatic replication partner configuration information"
        ' Subcommand switches are bare lowercase keywords with no trailing = sign, unlike the
        ' parameter field switches of the Show lists, which all end in =.
        InitializeNetshWINSServerSetData.Item(0).Switch = "autopartnerconfig"
        ' Every subcommand switch sits at syntax position 5. The parameter fields of the Show
        ' lists start at 6, right after it.
        InitializeNetshWINSServerSetData.Item(0).SyntaxPosition = 5
        ' Index repeats the array slot and must be kept in step with it when entries are moved or
        ' inserted.
        InitializeNetshWINSServerSetData.Item(0).Index = 0
        ' Only slots 0, 3, 4, 6 and 15 set ExecuteOnDBLClick to True; the other eleven leave it at
        ' its default.
        InitializeNetshWINSServerSetData.Item(0).ExecuteOnDBLClick = True
        ' The child builder runs now, so building this menu also builds every sub-branch up front,
        ' not on selection.
        InitializeNetshWINSServerSetData.Item(0).SubCommandsCollection = WINS_Server_Set_AutoPartnerConfig.InitializeNetshWINSServerSetAutoPartnerConfigData
        ' Slot 1 differs from slot 0 in its texts and child builder and in leaving
        ' ExecuteOnDBLClick unset.
        InitializeNetshWINSServerSetData.Item(1).DisplayName = "Backup path"
        InitializeNetshWINSServerSetData.Item(1).FullName = "backup parameters"
        InitializeNetshWINSServerSetData.Item(1).Switch = "backuppath"
        InitializeNetshWINSServerSetData.Item(1).SyntaxPosition = 5
        ' Index 1 equals the slot; a mismatch would leave Index naming a different entry than the
        ' one stored here.
        InitializeNetshWINSServerSetData.Item(1).Index = 1
        ' There is no error handling here, so an exception thrown by any child builder leaves this
        ' function at once and no menu is returned.
        InitializeNetshWINSServerSetData.Item(1).SubCommandsCollection = WINS_Server_Set_BackupPath.InitializeNetshWINSServerSetBackupPathData
        InitializeNetshWINSServerSetData.Item(2).DisplayName = "Burst param"
        InitializeNetshWINSServerSetData.Item(2).FullName = "burst handling parameters"
        InitializeNetshWINSServerSetData.Item(2).Switch = "burstparam"
        InitializeNetshWINSServerSetData.Item(2).SyntaxPosition = 5
        InitializeNetshWINSServerSetData.Item(2).Index = 2
        InitializeNetshWINSServerSetData.Item(2).SubCommandsCollection = WINS_Server_Set_BurstParameters.InitializeNetshWINSServerSetBurstParametersData
        ' Slot 3 is the only entry flagged IsLeaf; every other slot except help calls a child
        ' builder instead.
        InitializeNetshWINSServerSetData.Item(3).DisplayName = "Default param"
        InitializeNetshWINSServerSetData.Item(3).FullName = "default parameters for WINS server configuration"
        InitializeNetshWINSServerSetData.Item(3).Switch = "defaultparam"
        InitializeNetshWINSServerSetData.Item(3).SyntaxPosition = 5
        InitializeNetshWINSServerSetData.Item(3).Index = 3
        InitializeNetshWINSServerSetData.Item(3).ExecuteOnDBLClick = True
        ' defaultparam takes no further fields, so it is a leaf with no SubCommandsCollection.
        InitializeNetshWINSServerSetData.Item(3).IsLeaf = True
        InitializeNetshWINSServerSetData.Item(4).DisplayName = "Log param"
        ' Unlike the other descriptions, this FullName is phrased as an action; it is text only
        ' and does not affect the switch word.
        InitializeNetshWINSServerSetData.Item(4).FullName = "Set or reset database and detailed event logging parameters"
        InitializeNetshWINSServerSetData.Item(4).Switch = "logparam"
        InitializeNetshWINSServerSetData.Item(4).SyntaxPosition = 5
        InitializeNetshWINSServerSetData.Item(4).Index = 4
        InitializeNetshWINSServerSetData.Item(4).ExecuteOnDBLClick = True
        InitializeNetshWINSServerSetData.Item(4).SubCommandsCollection = WINS_Server_Set_LogParameters.InitializeNetshWINSServerSetLogParametersData
        InitializeNetshWINSServerSetData.Item(5).DisplayName = "Migrate flag"
        InitializeNetshWINSServerSetData.Item(5).FullName = "migration flag "
        InitializeNetshWINSServerSetData.Item(5).Switch = "migrateflag"
        InitializeNetshWINSServerSetData.Item(5).SyntaxPosition = 5
        InitializeNetshWINSServerSetData.Item(5).Index = 5
        InitializeNetshWINSServerSetData.Item(5).SubCommandsCollection = WINS_Server_Set_MigrateFlag.InitializeNetshWINSServerSetMigrateFlagData
        InitializeNetshWINSServerSetData.Item(6).DisplayName = "Name record"
        InitializeNetshWINSServerSetData.Item(6).FullName = "intervals that are used to determine when WINS name records are renewed, deleted, and verified "
        InitializeNetshWINSServerSetData.Item(6).Switch = "namerecord"
        InitializeNetshWINSServerSetData.Item(6).SyntaxPosition = 5
        InitializeNetshWINSServerSetData.Item(6).Index = 6
        InitializeNetshWINSServerSetData.Item(6).ExecuteOnDBLClick = True
        InitializeNetshWINSServerSetData.Item(6).SubCommandsCollection = WINS_Server_Set_NameRecord.InitializeNetshWINSServerSetNameRecordData
        InitializeNetshWINSServerSetData.Item(7).DisplayName = "Periodic DB chk"
        InitializeNetshWINSServerSetData.Item(7).FullName = "periodic database consistency checking parameters "
        InitializeNetshWINSServerSetData.Item(7).Switch = "periodicdbchecking"
        InitializeNetshWINSServerSetData.Item(7).SyntaxPosition = 5
        InitializeNetshWINSServerSetData.Item(7).Index = 7
        InitializeNetshWINSServerSetData.Item(7).SubCommandsCollection = WINS_Server_Set_PeriodicDBChecking.InitializeNetshWINSServerSetPeriodicDBCheckingData
        InitializeNetshWINSServerSetData.Item(8).DisplayName = "PG mode"
        InitializeNetshWINSServerSetData.Item(8).FullName = "Persona Grata mode or the Persona Non Grata mode"
        InitializeNetshWINSServerSetData.Item(8).Switch = "pgmode"
        InitializeNetshWINSServerSetData.Item(8).SyntaxPosition = 5
        InitializeNetshWINSServerSetData.Item(8).Index = 8
        InitializeNetshWINSServerSetData.Item(8).SubCommandsCollection = WINS_Server_Set_PGMode.InitializeNetshWINSServerSetPGModeData
        InitializeNetshWINSServerSetData.Item(9).DisplayName = "Pull param"
        InitializeNetshWINSServerSetData.Item(9).FullName = "default pull partner parameters"
        InitializeNetshWINSServerSetData.Item(9).Switch = "pullparam"
        InitializeNetshWINSServerSetData.Item(9).SyntaxPosition = 5
        InitializeNetshWINSServerSetData.Item(9).Index = 9
        InitializeNetshWINSServerSetData.Item(9).SubCommandsCollection = WINS_Server_Set_PullParameters.InitializeNetshWINSServerSetPullParametersData
        ' Slots 9 to 12 form two pairs, default parameters and then per-partner configuration,
        ' first for pull and then for push; each has its own child builder.
        InitializeNetshWINSServerSetData.Item(10).DisplayName = "Pull partner cfg"
        InitializeNetshWINSServerSetData.Item(10).FullName = "configuration parameters for the specified pull partner"
        InitializeNetshWINSServerSetData.Item(10).Switch = "pullpartnerconfig"
        InitializeNetshWINSServerSetData.Item(10).SyntaxPosition = 5
        InitializeNetshWINSServerSetData.Item(10).Index = 10
        InitializeNetshWINSServerSetData.Item(10).SubCommandsCollection = WINS_Server_Set_PullPartnerConfig.InitializeNetshWINSServerSetPullPartnerConfigData
        InitializeNetshWINSServerSetData.Item(11).DisplayName = "Push param"
        InitializeNetshWINSServerSetData.Item(11).FullName = "default push partner parameters"
        InitializeNetshWINSServerSetData.Item(11).Switch = "pushparam"
        InitializeNetshWINSServerSetData.Item(11).SyntaxPosition = 5
        InitializeNetshWINSServerSetData.Item(11).Index = 11
        ' Each child builder is a parameterless function called through its module name, so
        ' renaming either the module or the function must be matched here.
        InitializeNetshWINSServerSetData.Item(11).SubCommandsCollection = WINS_Server_Set_PushParameters.InitializeNetshWINSServerSetPushParametersData
        InitializeNetshWINSServerSetData.Item(12).DisplayName = "Push partner cfg"
        InitializeNetshWINSServerSetData.Item(12).FullName = "configuration parameters for the specified push partner"
        InitializeNetshWINSServerSetData.Item(12).Switch = "pushpartnerconfig"
        InitializeNetshWINSServerSetData.Item(12).SyntaxPosition = 5
        InitializeNetshWINSServerSetData.Item(12).Index = 12
        InitializeNetshWINSServerSetData.Item(12).SubCommandsCollection = WINS_Server_Set_PushPartnerConfig.InitializeNetshWINSServerSetPushPartnerConfigData
        InitializeNetshWINSServerSetData.Item(13).DisplayName = "Replicate flag"
        InitializeNetshWINSServerSetData.Item(13).FullName = "replication flag"
        InitializeNetshWINSServerSetData.Item(13).Switch = "replicateflag"
        InitializeNetshWINSServerSetData.Item(13).SyntaxPosition = 5
        InitializeNetshWINSServerSetData.Item(13).Index = 13
        InitializeNetshWINSServerSetData.Item(13).SubCommandsCollection = WINS_Server_Set_ReplicateFlag.InitializeNetshWINSServerSetReplicateFlagData
        ' Start version is the last subcommand before help; a new subcommand inserted after it
        ' would take slot 15 and push help to 16.
        InitializeNetshWINSServerSetData.Item(14).DisplayName = "Start version"
        InitializeNetshWINSServerSetData.Item(14).FullName = "value of the start version ID number for the database"
        InitializeNetshWINSServerSetData.Item(14).Switch = "startversion"
        InitializeNetshWINSServerSetData.Item(14).SyntaxPosition = 5
        InitializeNetshWINSServerSetData.Item(14).Index = 14
        InitializeNetshWINSServerSetData.Item(14).SubCommandsCollection = WINS_Server_Set_StartVersion.InitializeNetshWINSServerSetStartVersionData
        ' Help holds slot 15, the array's upper bound, so moving it requires raising that bound,
        ' Count and its own Index together.
        InitializeNetshWINSServerSetData.Item(15).DisplayName = "help"
        ' The help switch here is a bare ?, whereas the help entries of the Show lists use /?.
        InitializeNetshWINSServerSetData.Item(15).Switch = "?"
        ' Help takes position 6, after the subcommand slot. It has no FullName and no sub-branch.
        InitializeNetshWINSServerSetData.Item(15).SyntaxPosition = 6
        InitializeNetshWINSServerSetData.Item(15).Index = 15
        ' Every line names its slot explicitly, so the ascending fill order is for reading only
        ' and nothing here depends on it.
        InitializeNetshWINSServerSetData.Item(15).ExecuteOnDBLClick = True
    End Function
End Module
