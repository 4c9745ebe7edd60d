Imports WizControlsNamespace
Imports System.Drawing

''' <summary>
''' Holds a single builder for the root list. The root entries and every child initializer it calls
''' number their syntax positions from globalNextSyntaxPosition_, so the caller must set that value
''' before the call. The builder returns with it one higher than it was on entry.
''' </summary>
Module DiskShadow


    ''' <summary>
    ''' Builds the root list of DiskShadow subcommands. Every root entry shares one syntax position,
    ''' and entries that take further arguments get their own child collection.
    ''' </summary>
    Public Function InitializeDiskShadowData() As MyCommandItemCollection
        'A this point we are starting building the tree. 
        'This is just the initial call and we initialize levels global counters 
        'once.
        Dim TempRootCollection As MyCommandItemCollection
        ' This is True here but False in the flat option lists, because the root entries are
        ' alternatives at one position rather than switches that combine.
        TempRootCollection.ExtractDataOfSelectedItemOnly = True
        ' The value -1 lies below the first slot index of 0, so the list starts with no root entry
        ' selected. The first real entry takes slot 0 once CurrColIdxCnt is advanced from its own
        ' -1 start.
        TempRootCollection.CurrentlySelectedItemIndex = -1

        ' CurrSyntaxPositionCnt is assigned once below and then held fixed for every root entry.
        Dim CurrColIdxCnt As Integer = -1, CurrSyntaxPositionCnt As Integer
        'Level 1 items starts

        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
        ' The global was advanced by one just above, only once per call. If it is 4 on entry, all
        ' 21 root entries get position 5.
        CurrSyntaxPositionCnt = globalNextSyntaxPosition_
        ' Every entry below follows the same order: advance the slot counter, reset the global,
        ' grow the array, then fill the fields. Because the counter starts at -1, this first
        ' advance lands on slot 0, which is Launch.
        CurrColIdxCnt = CurrColIdxCnt + 1
        ' At this point the global already equals CurrSyntaxPositionCnt, so this assignment leaves
        ' in place the value that InitializeDiskRAIDLAUNCHData will read.
        globalNextSyntaxPosition_ = CurrSyntaxPositionCnt  'The current syntax position is used by the next item
        ' ReDim Preserve resizes the array to an upper bound of CurrColIdxCnt and keeps the
        ' entries already filled. The array therefore always holds one slot for each entry added
        ' so far. If a block skipped the advance before this step, it would overwrite the previous
        ' entry instead of appending a new one.
        ReDim Preserve TempRootCollection.Item(CurrColIdxCnt)

        ' This is the only entry marked IsCommandRoot. Its Switch is the program name itself, and
        ' its child list comes from InitializeDiskRAIDLAUNCHData.
        TempRootCollection.Item(CurrColIdxCnt).DisplayName = ">Launch>"
        ' FullName holds the long description and DisplayName the short label. Every entry except
        ' Help sets both.
        TempRootCollection.Item(CurrColIdxCnt).FullName = "Run disk shadow"
        ' All root entries share CurrSyntaxPositionCnt. That shared value is what places them side
        ' by side as choices for the same spot in the command.
        TempRootCollection.Item(CurrColIdxCnt).SyntaxPosition = CurrSyntaxPositionCnt
        TempRootCollection.Item(CurrColIdxCnt).Switch = "Diskshadow"
        ' Index repeats the array slot number, so Item(n).Index equals n for every entry. This
        ' holds after blocks are reordered only because each block reads CurrColIdxCnt after
        ' advancing it.
        TempRootCollection.Item(CurrColIdxCnt).Index = CurrColIdxCnt
        TempRootCollection.Item(CurrColIdxCnt).ExecuteOnDBLClick = True
        TempRootCollection.Item(CurrColIdxCnt).IsCommandRoot = True
        ' The child collection is built while the global still holds this level's position, so the
        ' child numbers from it.
        TempRootCollection.Item(CurrColIdxCnt).SubCommandsCollection = InitializeDiskRAIDLAUNCHData() 'The DiskShadow command collection has its own subcommand DISKRAID/LAUNCH-->SUBCOMMAND DISKSHADOW LAUNCH

        ' Slot 1. The counter moves before the ReDim, as the ordering rule above requires.
        CurrColIdxCnt = CurrColIdxCnt + 1
        ' Rewriting the global before each sibling throws away whatever the previous child
        ' initializer left in it, so every sibling's child starts from the same position. Without
        ' these lines, one subcommand's depth would shift the next one's numbering.
        globalNextSyntaxPosition_ = CurrSyntaxPositionCnt
        ReDim Preserve TempRootCollection.Item(CurrColIdxCnt)
        ' DisplayName and Switch are both "Add" here, so the label and the keyword are the same
        ' text. Execute is the entry where they differ.
        TempRootCollection.Item(CurrColIdxCnt).DisplayName = "Add"
        TempRootCollection.Item(CurrColIdxCnt).FullName = "Add volumes to the set of volumes that are to be shadow copied, or add aliases to the alias environment"
        TempRootCollection.Item(CurrColIdxCnt).SyntaxPosition = CurrSyntaxPositionCnt
        TempRootCollection.Item(CurrColIdxCnt).Switch = "Add"
        ' Add opens a child list, so it is one of the 11 entries with a SubCommandsCollection. The
        ' other 10 are leaves.
        TempRootCollection.Item(CurrColIdxCnt).Index = CurrColIdxCnt
        ' Entries that open a child collection leave ExecuteOnDBLClick unset, while entries with
        ' no arguments set it. Launch is the only entry that has both.
        TempRootCollection.Item(CurrColIdxCnt).SubCommandsCollection = InitializeDiskShadowAddData()


        ' Slot 2. Begin backup has no child collection here and sets ExecuteOnDBLClick instead.
        CurrColIdxCnt = CurrColIdxCnt + 1
        globalNextSyntaxPosition_ = CurrSyntaxPositionCnt
        ReDim Preserve TempRootCollection.Item(CurrColIdxCnt)
        TempRootCollection.Item(CurrColIdxCnt).DisplayName = "Begin backup"
        TempRootCollection.Item(CurrColIdxCnt).FullName = "Start a full backup session"
        TempRootCollection.Item(CurrColIdxCnt).SyntaxPosition = CurrSyntaxPositionCnt
        ' The keyword contains a space. The two words are stored together as one Switch value
        ' rather than split into a command and an argument.
        TempRootCollection.Item(CurrColIdxCnt).Switch = "Begin backup"
        TempRootCollection.Item(CurrColIdxCnt).Index = CurrColIdxCnt
        TempRootCollection.Item(CurrColIdxCnt).ExecuteOnDBLClick = True


        ' Slot 3. Like Begin backup, this entry is a leaf with a two-word Switch.
        CurrColIdxCnt = CurrColIdxCnt + 1
        globalNextSyntaxPosition_ = CurrSyntaxPositionCnt
        ReDim Preserve TempRootCollection.Item(CurrColIdxCnt)
        TempRootCollection.Item(CurrColIdxCnt).DisplayName = "Begin restore"
        TempRootCollection.Item(CurrColIdxCnt).FullName = "Start a restore session and issue a PreRestore event to involved writers "
        TempRootCollection.Item(CurrColIdxCnt).SyntaxPosition = CurrSyntaxPositionCnt
        TempRootCollection.Item(CurrColIdxCnt).Switch = "Begin restore"
        TempRootCollection.Item(CurrColIdxCnt).Index = CurrColIdxCnt
        TempRootCollection.Item(CurrColIdxCnt).ExecuteOnDBLClick = True


        ' Slot 4. Break is the third entry to open a child collection, after Launch and Add.
        CurrColIdxCnt = CurrColIdxCnt + 1
        globalNextSyntaxPosition_ = CurrSyntaxPositionCnt
        ReDim Preserve TempRootCollection.Item(CurrColIdxCnt)
        TempRootCollection.Item(CurrColIdxCnt).DisplayName = "Break"
        TempRootCollection.Item(CurrColIdxCnt).FullName = " Disassociate a shadow copy volume from VSS"
        TempRootCollection.Item(CurrColIdxCnt).SyntaxPosition = CurrSyntaxPositionCnt
        TempRootCollection.Item(CurrColIdxCnt).Switch = "Break"
        TempRootCollection.Item(CurrColIdxCnt).Index = CurrColIdxCnt
        ' InitializeDiskShadowBreakData runs after the reset just above. It therefore numbers its
        ' items from the same position as every other root entry's child.
        TempRootCollection.Item(CurrColIdxCnt).SubCommandsCollection = InitializeDiskShadowBreakData()


        ' Slot 5. Create is a leaf.
        CurrColIdxCnt = CurrColIdxCnt + 1
        globalNextSyntaxPosition_ = CurrSyntaxPositionCnt
        ReDim Preserve TempRootCollection.Item(CurrColIdxCnt)
        TempRootCollection.Item(CurrColIdxCnt).DisplayName = "Create"
        TempRootCollection.Item(CurrColIdxCnt).FullName = " Start the shadow copy creation process using the current context and option settings"
        TempRootCollection.Item(CurrColIdxCnt).SyntaxPosition = CurrSyntaxPositionCnt
        TempRootCollection.Item(CurrColIdxCnt).Switch = "Create"
        TempRootCollection.Item(CurrColIdxCnt).Index = CurrColIdxCnt
        TempRootCollection.Item(CurrColIdxCnt).ExecuteOnDBLClick = True


        ' Slot 6. Delete shadows pairs a two-word Switch with its own child collection.
        CurrColIdxCnt = CurrColIdxCnt + 1
        globalNextSyntaxPosition_ = CurrSyntaxPositionCnt
        ReDim Preserve TempRootCollection.Item(CurrColIdxCnt)
        TempRootCollection.Item(CurrColIdxCnt).DisplayName = "Delete shadows"
        TempRootCollection.Item(CurrColIdxCnt).FullName = " Delete shadow copies"
        TempRootCollection.Item(CurrColIdxCnt).SyntaxPosition = CurrSyntaxPositionCnt
        TempRootCollection.Item(CurrColIdxCnt).Switch = "Delete shadows"
        TempRootCollection.Item(CurrColIdxCnt).Index = CurrColIdxCnt
        ' Whatever InitializeDiskShadowDeleteShadowsData leaves in the global is discarded by the
        ' reset at the start of the next block.
        TempRootCollection.Item(CurrColIdxCnt).SubCommandsCollection = InitializeDiskShadowDeleteShadowsData()

        ' Slot 7. End backup is a leaf, as is its counterpart Begin backup at slot 2.
        CurrColIdxCnt = CurrColIdxCnt + 1
        globalNextSyntaxPosition_ = CurrSyntaxPositionCnt
        ReDim Preserve TempRootCollection.Item(CurrColIdxCnt)
        TempRootCollection.Item(CurrColIdxCnt).DisplayName = "End backup"
        TempRootCollection.Item(CurrColIdxCnt).FullName = "End a full backup session and issue a BackupComplete event with the appropriate writer state, if needed"
        TempRootCollection.Item(CurrColIdxCnt).SyntaxPosition = CurrSyntaxPositionCnt
        TempRootCollection.Item(CurrColIdxCnt).Switch = "End backup"
        TempRootCollection.Item(CurrColIdxCnt).Index = CurrColIdxCnt
        TempRootCollection.Item(CurrColIdxCnt).ExecuteOnDBLClick = True


        ' Slot 8. End restore is a leaf, like Begin restore at slot 3.
        CurrColIdxCnt = CurrColIdxCnt + 1
        globalNextSyntaxPosition_ = CurrSyntaxPositionCnt
        ReDim Preserve TempRootCollection.Item(CurrColIdxCnt)
        TempRootCollection.Item(CurrColIdxCnt).DisplayName = "End restore"
        TempRootCollection.Item(CurrColIdxCnt).FullName = "End a restore session and issue a PostRestore event to involved writers"
        TempRootCollection.Item(CurrColIdxCnt).SyntaxPosition = CurrSyntaxPositionCnt
        TempRootCollection.Item(CurrColIdxCnt).Switch = "End restore"
        TempRootCollection.Item(CurrColIdxCnt).Index = CurrColIdxCnt
        TempRootCollection.Item(CurrColIdxCnt).ExecuteOnDBLClick = True


        ' Slot 9. Execute opens a child collection.
        CurrColIdxCnt = CurrColIdxCnt + 1
        globalNextSyntaxPosition_ = CurrSyntaxPositionCnt
        ReDim Preserve TempRootCollection.Item(CurrColIdxCnt)
        TempRootCollection.Item(CurrColIdxCnt).DisplayName = "Execute"
        TempRootCollection.Item(CurrColIdxCnt).FullName = "Execute a file on the local computer"
        TempRootCollection.Item(CurrColIdxCnt).SyntaxPosition = CurrSyntaxPositionCnt
        ' The Switch holds the DiskShadow keyword, which can differ from the label. Here "Execute"
        ' is shown and "Exec" is the keyword.
        TempRootCollection.Item(CurrColIdxCnt).Switch = "Exec"
        TempRootCollection.Item(CurrColIdxCnt).Index = CurrColIdxCnt
        ' The child list is built after the same reset, so its numbering does not depend on what
        ' Delete shadows built two blocks earlier.
        TempRootCollection.Item(CurrColIdxCnt).SubCommandsCollection = InitializeDiskShadowExecuteData()


        ' Slot 10. Exit is a leaf.
        CurrColIdxCnt = CurrColIdxCnt + 1
        globalNextSyntaxPosition_ = CurrSyntaxPositionCnt
        ReDim Preserve TempRootCollection.Item(CurrColIdxCnt)
        ' The angle brackets belong only to the display label, since the Switch below is the plain
        ' word "Exit". Launch uses a label with brackets on both sides in the same way.
        TempRootCollection.Item(CurrColIdxCnt).DisplayName = "<Exit<"
        TempRootCollection.Item(CurrColIdxCnt).FullName = "Exit DiskShadow  "
        TempRootCollection.Item(CurrColIdxCnt).SyntaxPosition = CurrSyntaxPositionCnt
        TempRootCollection.Item(CurrColIdxCnt).Switch = "Exit"
        TempRootCollection.Item(CurrColIdxCnt).Index = CurrColIdxCnt
        TempRootCollection.Item(CurrColIdxCnt).ExecuteOnDBLClick = True


        ' Slot 11. Expose opens a child collection.
        CurrColIdxCnt = CurrColIdxCnt + 1
        globalNextSyntaxPosition_ = CurrSyntaxPositionCnt
        ReDim Preserve TempRootCollection.Item(CurrColIdxCnt)
        TempRootCollection.Item(CurrColIdxCnt).DisplayName = "Expose"
        TempRootCollection.Item(CurrColIdxCnt).FullName = " Expose a persistent shadow copy as a drive letter, share, or mount point "
        TempRootCollection.Item(CurrColIdxCnt).SyntaxPosition = CurrSyntaxPositionCnt
        TempRootCollection.Item(CurrColIdxCnt).Switch = "Expose"
        TempRootCollection.Item(CurrColIdxCnt).Index = CurrColIdxCnt
        TempRootCollection.Item(CurrColIdxCnt).SubCommandsCollection = InitializeDiskShadowExposeData()

        ' Slot 12. Import is a leaf here, even though Load metadata, two entries later, opens a
        ' child collection. This tree keeps the two as independent entries.
        CurrColIdxCnt = CurrColIdxCnt + 1
        globalNextSyntaxPosition_ = CurrSyntaxPositionCnt
        ReDim Preserve TempRootCollection.Item(CurrColIdxCnt)
        TempRootCollection.Item(CurrColIdxCnt).DisplayName = "Import"
        TempRootCollection.Item(CurrColIdxCnt).FullName = " Import a transportable shadow copy from a loaded metadata file into the system "
        TempRootCollection.Item(CurrColIdxCnt).SyntaxPosition = CurrSyntaxPositionCnt
        TempRootCollection.Item(CurrColIdxCnt).Switch = "Import"
        TempRootCollection.Item(CurrColIdxCnt).Index = CurrColIdxCnt
        TempRootCollection.Item(CurrColIdxCnt).ExecuteOnDBLClick = True


        ' Slot 13. List opens a child collection.
        CurrColIdxCnt = CurrColIdxCnt + 1
        globalNextSyntaxPosition_ = CurrSyntaxPositionCnt
        ReDim Preserve TempRootCollection.Item(CurrColIdxCnt)
        TempRootCollection.Item(CurrColIdxCnt).DisplayName = "List"
        TempRootCollection.Item(CurrColIdxCnt).FullName = " List writers, shadow copies, or currently registered shadow copy providers that are on the system"
        TempRootCollection.Item(CurrColIdxCnt).SyntaxPosition = CurrSyntaxPositionCnt
        TempRootCollection.Item(CurrColIdxCnt).Switch = "List"
        TempRootCollection.Item(CurrColIdxCnt).Index = CurrColIdxCnt
        ' InitializeDiskShadowListData reads the global that was reset at the top of this block.
        TempRootCollection.Item(CurrColIdxCnt).SubCommandsCollection = InitializeDiskShadowListData()

        ' Slot 14. Load metadata pairs a two-word Switch with a child collection, as Delete
        ' shadows does.
        CurrColIdxCnt = CurrColIdxCnt + 1
        globalNextSyntaxPosition_ = CurrSyntaxPositionCnt
        ReDim Preserve TempRootCollection.Item(CurrColIdxCnt)
        TempRootCollection.Item(CurrColIdxCnt).DisplayName = "Load metadata"
        TempRootCollection.Item(CurrColIdxCnt).FullName = "Load a metadata .cab file prior to importing a transportable shadow copy or load the writer metadata in the case of a restore"
        TempRootCollection.Item(CurrColIdxCnt).SyntaxPosition = CurrSyntaxPositionCnt
        TempRootCollection.Item(CurrColIdxCnt).Switch = "Load metadata"
        TempRootCollection.Item(CurrColIdxCnt).Index = CurrColIdxCnt
        TempRootCollection.Item(CurrColIdxCnt).SubCommandsCollection = InitializeDiskShadowLoadMetadataData()


        ' Slot 15. Reset is a leaf.
        CurrColIdxCnt = CurrColIdxCnt + 1
        globalNextSyntaxPosition_ = CurrSyntaxPositionCnt
        ReDim Preserve TempRootCollection.Item(CurrColIdxCnt)
        TempRootCollection.Item(CurrColIdxCnt).DisplayName = "Reset"
        TempRootCollection.Item(CurrColIdxCnt).FullName = " Reset DiskShadow to default state"
        TempRootCollection.Item(CurrColIdxCnt).SyntaxPosition = CurrSyntaxPositionCnt
        TempRootCollection.Item(CurrColIdxCnt).Switch = "Reset"
        TempRootCollection.Item(CurrColIdxCnt).Index = CurrColIdxCnt
        TempRootCollection.Item(CurrColIdxCnt).ExecuteOnDBLClick = True

        ' Slot 16. Revert opens a child collection.
        CurrColIdxCnt = CurrColIdxCnt + 1
        globalNextSyntaxPosition_ = CurrSyntaxPositionCnt
        ReDim Preserve TempRootCollection.Item(CurrColIdxCnt)
        TempRootCollection.Item(CurrColIdxCnt).DisplayName = "Revert"
        TempRootCollection.Item(CurrColIdxCnt).FullName = " Revert a volume back to a specified shadow copy "
        TempRootCollection.Item(CurrColIdxCnt).SyntaxPosition = CurrSyntaxPositionCnt
        TempRootCollection.Item(CurrColIdxCnt).Switch = "Revert"
        TempRootCollection.Item(CurrColIdxCnt).Index = CurrColIdxCnt
        TempRootCollection.Item(CurrColIdxCnt).SubCommandsCollection = InitializeDiskShadowRevertData()


        ' Slot 17. Set opens a child collection.
        CurrColIdxCnt = CurrColIdxCnt + 1
        globalNextSyntaxPosition_ = CurrSyntaxPositionCnt
        ReDim Preserve TempRootCollection.Item(CurrColIdxCnt)
        TempRootCollection.Item(CurrColIdxCnt).DisplayName = "Set"
        TempRootCollection.Item(CurrColIdxCnt).FullName = "Set the context, options, verbose mode, and metadata file for creating shadow copies"
        TempRootCollection.Item(CurrColIdxCnt).SyntaxPosition = CurrSyntaxPositionCnt
        TempRootCollection.Item(CurrColIdxCnt).Switch = "Set"
        TempRootCollection.Item(CurrColIdxCnt).Index = CurrColIdxCnt
        ' InitializeDiskShadowSetData numbers from the same position as the other children,
        ' because the reset runs before it.
        TempRootCollection.Item(CurrColIdxCnt).SubCommandsCollection = InitializeDiskShadowSetData()

        ' Slot 18. Simulate restore is a leaf with a two-word Switch.
        CurrColIdxCnt = CurrColIdxCnt + 1
        globalNextSyntaxPosition_ = CurrSyntaxPositionCnt
        ReDim Preserve TempRootCollection.Item(CurrColIdxCnt)
        TempRootCollection.Item(CurrColIdxCnt).DisplayName = "Simulate restore"
        TempRootCollection.Item(CurrColIdxCnt).FullName = "Test writer involvement in restore sessions on the computer without issuing PreRestore or PostRestore events to writers"
        TempRootCollection.Item(CurrColIdxCnt).SyntaxPosition = CurrSyntaxPositionCnt
        TempRootCollection.Item(CurrColIdxCnt).Switch = "Simulate restore"
        TempRootCollection.Item(CurrColIdxCnt).Index = CurrColIdxCnt
        TempRootCollection.Item(CurrColIdxCnt).ExecuteOnDBLClick = True


        ' Slot 19. Writer is the last entry to attach a child collection.
        CurrColIdxCnt = CurrColIdxCnt + 1
        globalNextSyntaxPosition_ = CurrSyntaxPositionCnt
        ReDim Preserve TempRootCollection.Item(CurrColIdxCnt)
        TempRootCollection.Item(CurrColIdxCnt).DisplayName = "Writer"
        TempRootCollection.Item(CurrColIdxCnt).FullName = " Verify that a writer or component is included or exclude a writer or component from the backup or restore procedure "
        TempRootCollection.Item(CurrColIdxCnt).SyntaxPosition = CurrSyntaxPositionCnt
        TempRootCollection.Item(CurrColIdxCnt).Switch = "Writer"
        TempRootCollection.Item(CurrColIdxCnt).Index = CurrColIdxCnt
        ' From here until the reset before Help, the global holds whatever
        ' InitializeDiskShadowWriterData left in it. The final reset is what restores this level's
        ' value before the function returns.
        TempRootCollection.Item(CurrColIdxCnt).SubCommandsCollection = InitializeDiskShadowWriterData()



        ' Help has no child collection, so after this reset the global is left equal to this
        ' level's position when the function returns.
        CurrColIdxCnt = CurrColIdxCnt + 1
        globalNextSyntaxPosition_ = CurrSyntaxPositionCnt
        ReDim Preserve TempRootCollection.Item(CurrColIdxCnt)
        ' Help does not set FullName, so that field keeps the default value of the item type.
        TempRootCollection.Item(CurrColIdxCnt).DisplayName = "Help"
        TempRootCollection.Item(CurrColIdxCnt).SyntaxPosition = CurrSyntaxPositionCnt
        ' The Switch is "/?" rather than a word, which makes Help the only root entry whose
        ' keyword is a symbol.
        TempRootCollection.Item(CurrColIdxCnt).Switch = "/?"
        TempRootCollection.Item(CurrColIdxCnt).Index = CurrColIdxCnt
        ' Help is the tenth leaf, at slot 20, and the last entry added. Any new root entry added
        ' after it must repeat the advance, reset and ReDim steps before the count is taken.
        TempRootCollection.Item(CurrColIdxCnt).ExecuteOnDBLClick = True

        ' Twenty-one entries leave CurrColIdxCnt at 20, which gives a Count of 21.
        TempRootCollection.Count = CurrColIdxCnt + 1

        ' Assigning to the function name returns the collection the same way Return does.
        InitializeDiskShadowData = TempRootCollection

    End Function


End Module
