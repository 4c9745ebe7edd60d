''' <summary>
''' Builds the root menu of WBAdmin subcommands as an array of command items. Each item has display
''' text, a description, the switch words and, for most entries, a nested option list from a
''' separate builder. Every entry is appended the same way: bump the local index, reset the shared
''' global position counter to this level's value, grow the array by one slot, then fill that slot.
''' The counter globalNextSyntaxPosition_ is the state shared with the child builders, which read
''' and raise it, so the reset keeps each child starting from the same base. Count is set once, at
''' the end, from the last index.
''' </summary>
Module WBAdmin
        ''' <summary>
        ''' Top-level WBAdmin command list of sixteen subcommands, most with their own option list
        ''' from a matching Initialize function. ExtractDataOfSelectedItemOnly is True here, while
        ''' the leaf lists set it False.
        ''' </summary>
        Public Function InitializeWbAdminData() As MyCommandItemCollection
            ' Count is written only once, at the end, so the ReDim calls below grow the array
            ' without touching Count.
            Dim ReturnedCmdcollection As MyCommandItemCollection = New MyCommandItemCollection
            ReturnedCmdcollection.ExtractDataOfSelectedItemOnly = True
            ReturnedCmdcollection.CurrentlySelectedItemIndex = -1 ' any integer > -1 or == -1 correspond to the global collection index
            ' Starting at -1 lets every block open with Myindex += 1, so the first entry lands in
            ' slot 0 and each block has the same shape.
            Dim Myindex As Int32 = -1
            ' The global is raised once for this level, and all sixteen siblings share that one
            ' SyntaxPosition.
            globalNextSyntaxPosition_ += 1
            ' mySyntaxPosition is never changed after this line, so it is the fixed value that
            ' every reset restores and every entry's SyntaxPosition reads.
            Dim mySyntaxPosition As Int32 = globalNextSyntaxPosition_
            Myindex += 1
            ' This reset must come before each child builder. A child such as
            ' InitializeWbAdminStartSSBackupData raises the global by one on entry, so without the
            ' reset each later sibling's options would start one position further on. Example:
            ' entering with 3, this level takes 4. A child raises the global to 5 and numbers its
            ' items from 6, and the reset puts it back to 4 for the next child.
            globalNextSyntaxPosition_ = mySyntaxPosition
            ' The array grows one slot per entry, and the fields are written straight into that
            ' slot. Index must equal the slot number.
            ReDim Preserve ReturnedCmdcollection.Item(Myindex)
            ReturnedCmdcollection.Item(Myindex).DisplayName = "enable backup "
            ReturnedCmdcollection.Item(Myindex).FullName = "Configure and enable a daily backup schedule. display the currently scheduled backup settings"
            ' SyntaxPosition comes from the local copy, not the global. The child builder called
            ' at the end of this block moves the global, but this entry keeps the value taken
            ' before that call.
            ReturnedCmdcollection.Item(Myindex).SyntaxPosition = mySyntaxPosition
            ' Switch holds the words of the subcommand itself. DisplayName can differ, as "start
            ' SS recovery" does for "start systemstaterecovery".
            ReturnedCmdcollection.Item(Myindex).Switch = "enable backup"
            ReturnedCmdcollection.Item(Myindex).Index = Myindex
            ReturnedCmdcollection.Item(Myindex).ExecuteOnDBLClick = True 'memorizes if item may be executed by double clicking It calls the sub =arraycommands.
            ' The option builder runs here, after every other field of the entry is set. Whatever
            ' it does to the global is undone by the reset at the start of the next block.
            ReturnedCmdcollection.Item(Myindex).SubCommandsCollection = InitializeWbAdminEnableBackupData()


            ' Each later block repeats the first block's steps in the same order, reset included.
            ' Help is the last block, so a new subcommand goes in before it.
            Myindex += 1
            globalNextSyntaxPosition_ = mySyntaxPosition
            ReDim Preserve ReturnedCmdcollection.Item(Myindex)
            ReturnedCmdcollection.Item(Myindex).DisplayName = "disable backup"
            ReturnedCmdcollection.Item(Myindex).FullName = "Disable daily backups "
            ReturnedCmdcollection.Item(Myindex).SyntaxPosition = mySyntaxPosition
            ReturnedCmdcollection.Item(Myindex).Switch = "disable backup"
            ReturnedCmdcollection.Item(Myindex).Index = Myindex
            ReturnedCmdcollection.Item(Myindex).ExecuteOnDBLClick = True 'memorizes if item may be executed by double clicking It calls the sub =arraycommands.
            ReturnedCmdcollection.Item(Myindex).SubCommandsCollection = InitializeWbAdminDisableBackupData()

            Myindex += 1
            globalNextSyntaxPosition_ = mySyntaxPosition
            ReDim Preserve ReturnedCmdcollection.Item(Myindex)
            ReturnedCmdcollection.Item(Myindex).DisplayName = "start backup"
            ReturnedCmdcollection.Item(Myindex).FullName = "Run a one-time backup"
            ReturnedCmdcollection.Item(Myindex).SyntaxPosition = mySyntaxPosition
            ReturnedCmdcollection.Item(Myindex).Switch = "start backup"
            ReturnedCmdcollection.Item(Myindex).Index = Myindex
            ReturnedCmdcollection.Item(Myindex).ExecuteOnDBLClick = True
            ReturnedCmdcollection.Item(Myindex).SubCommandsCollection = InitializeWbAdminStartBackupData()
            Myindex += 1
            globalNextSyntaxPosition_ = mySyntaxPosition
            ReDim Preserve ReturnedCmdcollection.Item(Myindex)
            ReturnedCmdcollection.Item(Myindex).DisplayName = "stop job"
            ReturnedCmdcollection.Item(Myindex).FullName = "Stop the currently running backup or recovery operation"
            ReturnedCmdcollection.Item(Myindex).SyntaxPosition = mySyntaxPosition
            ReturnedCmdcollection.Item(Myindex).Switch = "stop job"
            ReturnedCmdcollection.Item(Myindex).Index = Myindex
            ReturnedCmdcollection.Item(Myindex).ExecuteOnDBLClick = True
            ' stop job takes its option list from InitializeWbAdminDisableBackupData, the same
            ' builder as disable backup, and delete catalog does too. A change to that builder
            ' therefore shows up under all three entries.
            ReturnedCmdcollection.Item(Myindex).SubCommandsCollection = InitializeWbAdminDisableBackupData()


            Myindex += 1
            globalNextSyntaxPosition_ = mySyntaxPosition
            ReDim Preserve ReturnedCmdcollection.Item(Myindex)
            ReturnedCmdcollection.Item(Myindex).DisplayName = "get versions"
            ReturnedCmdcollection.Item(Myindex).FullName = "List details of backups recoverable from the local computer or, if another location is specified, from another computer"
            ReturnedCmdcollection.Item(Myindex).SyntaxPosition = mySyntaxPosition
            ReturnedCmdcollection.Item(Myindex).Switch = "get versions"
            ReturnedCmdcollection.Item(Myindex).Index = Myindex
            ReturnedCmdcollection.Item(Myindex).ExecuteOnDBLClick = True
            ReturnedCmdcollection.Item(Myindex).SubCommandsCollection = InitializeWbAdminGetVersionsData()
            Myindex += 1
            globalNextSyntaxPosition_ = mySyntaxPosition
            ReDim Preserve ReturnedCmdcollection.Item(Myindex)
            ReturnedCmdcollection.Item(Myindex).DisplayName = "get items"
            ReturnedCmdcollection.Item(Myindex).FullName = "List the items included in a specific backup"
            ReturnedCmdcollection.Item(Myindex).SyntaxPosition = mySyntaxPosition
            ReturnedCmdcollection.Item(Myindex).Switch = "get items"
            ReturnedCmdcollection.Item(Myindex).Index = Myindex
            ' Unlike the entries above, "get items" is not flagged ExecuteOnDBLClick. The same
            ' holds for the recovery, system state, system recovery and restore catalog entries
            ' below.
            ReturnedCmdcollection.Item(Myindex).SubCommandsCollection = InitializeWbAdminGetItemsData()
            Myindex += 1
            globalNextSyntaxPosition_ = mySyntaxPosition
            ReDim Preserve ReturnedCmdcollection.Item(Myindex)
            ReturnedCmdcollection.Item(Myindex).DisplayName = "start recovery"
            ReturnedCmdcollection.Item(Myindex).FullName = " Run a recovery of the volumes, applications, files, or folders specified"
            ReturnedCmdcollection.Item(Myindex).SyntaxPosition = mySyntaxPosition
            ReturnedCmdcollection.Item(Myindex).Switch = "start recovery"
            ReturnedCmdcollection.Item(Myindex).Index = Myindex
            ' start recovery's option list comes from InitializeWbAdminStartRecoveryData, a
            ' different builder from the full-system one used by start sysrecovery further down.
            ReturnedCmdcollection.Item(Myindex).SubCommandsCollection = InitializeWbAdminStartRecoveryData()
            Myindex += 1
            globalNextSyntaxPosition_ = mySyntaxPosition
            ReDim Preserve ReturnedCmdcollection.Item(Myindex)
            ReturnedCmdcollection.Item(Myindex).DisplayName = "get status"
            ReturnedCmdcollection.Item(Myindex).FullName = "Show the status of the currently running backup or recovery operation"
            ReturnedCmdcollection.Item(Myindex).SyntaxPosition = mySyntaxPosition
            ReturnedCmdcollection.Item(Myindex).Switch = "get status"
            ReturnedCmdcollection.Item(Myindex).Index = Myindex
            ' This block ends without a SubCommandsCollection assignment, so no option list is
            ' built for get status and the global stays at mySyntaxPosition through the block. get
            ' disks and Help below end the same way.
            ReturnedCmdcollection.Item(Myindex).ExecuteOnDBLClick = True

            Myindex += 1
            globalNextSyntaxPosition_ = mySyntaxPosition
            ReDim Preserve ReturnedCmdcollection.Item(Myindex)
            ReturnedCmdcollection.Item(Myindex).DisplayName = "get disks"
            ReturnedCmdcollection.Item(Myindex).FullName = "List disks that are currently online"
            ReturnedCmdcollection.Item(Myindex).SyntaxPosition = mySyntaxPosition
            ReturnedCmdcollection.Item(Myindex).Switch = "get disks"
            ReturnedCmdcollection.Item(Myindex).Index = Myindex
            ReturnedCmdcollection.Item(Myindex).ExecuteOnDBLClick = True

            Myindex += 1
            globalNextSyntaxPosition_ = mySyntaxPosition
            ReDim Preserve ReturnedCmdcollection.Item(Myindex)
            ReturnedCmdcollection.Item(Myindex).DisplayName = "start SS recovery"
            ReturnedCmdcollection.Item(Myindex).FullName = "Run a system state recovery"
            ReturnedCmdcollection.Item(Myindex).SyntaxPosition = mySyntaxPosition
            ReturnedCmdcollection.Item(Myindex).Switch = "start systemstaterecovery"
            ReturnedCmdcollection.Item(Myindex).Index = Myindex
            ' With mySyntaxPosition at 4, the global is 4 when this builder runs. It raises the
            ' global to 5 and numbers its eight items 6 through 13, and the next block's reset
            ' returns the global to 4.
            ReturnedCmdcollection.Item(Myindex).SubCommandsCollection = InitializeWbAdminStartSSRecoveryData()
            Myindex += 1
            globalNextSyntaxPosition_ = mySyntaxPosition
            ReDim Preserve ReturnedCmdcollection.Item(Myindex)
            ReturnedCmdcollection.Item(Myindex).DisplayName = "start SS backup"
            ReturnedCmdcollection.Item(Myindex).FullName = "Run a system state backup"
            ReturnedCmdcollection.Item(Myindex).SyntaxPosition = mySyntaxPosition
            ReturnedCmdcollection.Item(Myindex).Switch = "start systemstatebackup"
            ReturnedCmdcollection.Item(Myindex).Index = Myindex
            ' This builder makes three items. With the global at 4 on the call, it raises the
            ' global to 5 and the items take positions 6, 7 and 8.
            ReturnedCmdcollection.Item(Myindex).SubCommandsCollection = InitializeWbAdminStartSSBackupData()
            Myindex += 1
            globalNextSyntaxPosition_ = mySyntaxPosition
            ReDim Preserve ReturnedCmdcollection.Item(Myindex)
            ReturnedCmdcollection.Item(Myindex).DisplayName = "del SS backup"
            ReturnedCmdcollection.Item(Myindex).FullName = "Delete one or more system state backups"
            ReturnedCmdcollection.Item(Myindex).SyntaxPosition = mySyntaxPosition
            ReturnedCmdcollection.Item(Myindex).Switch = "delete systemstatebackup"
            ReturnedCmdcollection.Item(Myindex).Index = Myindex
            ReturnedCmdcollection.Item(Myindex).SubCommandsCollection = InitializeWbAdminDeleteSSBackupData()
            Myindex += 1
            globalNextSyntaxPosition_ = mySyntaxPosition
            ReDim Preserve ReturnedCmdcollection.Item(Myindex)
            ReturnedCmdcollection.Item(Myindex).DisplayName = "start sys recov"
            ReturnedCmdcollection.Item(Myindex).FullName = "Runs a recovery of the full system (at least all the volumes that contain the operating system's state)"
            ReturnedCmdcollection.Item(Myindex).SyntaxPosition = mySyntaxPosition
            ReturnedCmdcollection.Item(Myindex).Switch = "start sysrecovery"
            ReturnedCmdcollection.Item(Myindex).Index = Myindex
            ' "start sysrecovery" takes the full-system option list from
            ' InitializeWbAdminStartSRecoveryData, not the system state one.
            ReturnedCmdcollection.Item(Myindex).SubCommandsCollection = InitializeWbAdminStartSRecoveryData()
            ' The full-system builder just called numbers its nine items the same way, 6 through
            ' 14 when this level sits at 4. The reset here takes the global back to 4 for restore
            ' catalog.
            Myindex += 1
            globalNextSyntaxPosition_ = mySyntaxPosition
            ReDim Preserve ReturnedCmdcollection.Item(Myindex)
            ReturnedCmdcollection.Item(Myindex).DisplayName = "restore catalog"
            ReturnedCmdcollection.Item(Myindex).FullName = "Recover a backup catalog from a specified storage location in the case where the backup catalog on the local computer has been corrupted"
            ReturnedCmdcollection.Item(Myindex).SyntaxPosition = mySyntaxPosition
            ReturnedCmdcollection.Item(Myindex).Switch = "restore catalog"
            ReturnedCmdcollection.Item(Myindex).Index = Myindex
            ReturnedCmdcollection.Item(Myindex).SubCommandsCollection = InitializeWbAdminRestoreCatalogData()
            Myindex += 1
            globalNextSyntaxPosition_ = mySyntaxPosition
            ReDim Preserve ReturnedCmdcollection.Item(Myindex)
            ReturnedCmdcollection.Item(Myindex).DisplayName = "delete catalog"
            ReturnedCmdcollection.Item(Myindex).FullName = "Delete the backup catalog on the local computer"
            ReturnedCmdcollection.Item(Myindex).SyntaxPosition = mySyntaxPosition
            ReturnedCmdcollection.Item(Myindex).Switch = "delete catalog"
            ReturnedCmdcollection.Item(Myindex).Index = Myindex
            ReturnedCmdcollection.Item(Myindex).ExecuteOnDBLClick = True
            ' delete catalog, like stop job, takes the disable backup option list.
            ReturnedCmdcollection.Item(Myindex).SubCommandsCollection = InitializeWbAdminDisableBackupData()
            Myindex += 1
            globalNextSyntaxPosition_ = mySyntaxPosition
            ReDim Preserve ReturnedCmdcollection.Item(Myindex)
            ' Help gets no FullName and no child builder, and IsHelpItem is not set here, unlike
            ' the Help entries in the leaf lists. Its switch -? is the only one in this list that
            ' begins with a dash.
            ReturnedCmdcollection.Item(Myindex).DisplayName = "Help"
            ReturnedCmdcollection.Item(Myindex).SyntaxPosition = mySyntaxPosition
            ReturnedCmdcollection.Item(Myindex).Switch = "-?"
            ReturnedCmdcollection.Item(Myindex).Index = Myindex
            ReturnedCmdcollection.Item(Myindex).ExecuteOnDBLClick = True

            ' The last index is 15, so Count is 16 with Help included.
            ReturnedCmdcollection.Count = Myindex + 1
            ' On return the global equals this level's position, because the last reset happens in
            ' the Help block and nothing after it changes the global. Example: a call entered with
            ' 3 returns with the global at 4.
            Return ReturnedCmdcollection

        End Function


    End Module
