''' <summary>
''' Builds the top-level collection of file-system utility subcommands, one entry per switch, each
''' wired to the initializer that builds its child collection, so one call builds the whole subtree.
''' The array grows by one slot per entry, and Count is set from the final index. A shared
''' syntax-position counter is raised on entry and lowered on exit, so the entries and any child
''' initializer that reads it in between see the raised value, and the caller gets back the value it
''' had.
''' </summary>
Module FSUtility
''' <summary>
''' The return variable is a structure filled in place through the With block and returned when the
''' function ends; its Item array starts as Nothing until the first ReDim Preserve.
''' </summary>
Function InitializeFSUtilityData() As MyCommandItemCollection

        With InitializeFSUtilityData

            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1
            ' Raising the counter before any child initializer runs is what lets nested builds see
            ' the deeper position, and it must stay paired with the decrement at the end; for
            ' example, if it held 1, the entries using it get 2, the same as the literal 2 used by
            ' the rest.
            globalNextSyntaxPosition_ += 1
            ' i starts at -1 so the first increment yields slot 0; each block then increments i
            ' and extends the array by one, which keeps every entry's Index equal to its slot.
            Dim i As Integer = -1

            i += 1
            ' ReDim Preserve on a Nothing array creates a one-slot array; later calls copy the
            ' existing entries into a larger array.
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "8dot3 name"
            .Item(i).Description = "8dot3name management"
            .Item(i).Switch = "8dot3name"
            ' This entry takes its position from the shared counter, while most of the others use
            ' the literal 2.
            .Item(i).SyntaxPosition = globalNextSyntaxPosition_
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = InitializeFSUtil8dot3nameData()

            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Behavior"
            .Item(i).Description = "Query or set NTFS volume behavior, which includes last access time stamp, quota events logging, cache levels of pool (paged and non-paged) pool memory, master file table (MFT) Zone reserved disk space, silent deletion of corrupt data"
            .Item(i).Switch = "behavior"
            .Item(i).SyntaxPosition = 2
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = InitializeFSUtilBehaviorData()

            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Dirty"
            .Item(i).Description = "Query whether the volume's dirty bit is set or set a volume's dirty bit"
            .Item(i).Switch = "dirty"
            .Item(i).SyntaxPosition = 2
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = InitializeFSUtilDirtyData()

            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "File"
            .Item(i).Description = "Perform file related tasks"
            .Item(i).Switch = "file"
            .Item(i).SyntaxPosition = 2
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = InitializeFSUtilFileData()

            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "File system info"
            .Item(i).Description = "List all drives and query the drive type, volume information, NTFS-specific volume information, or file system statistics"
            .Item(i).Switch = "fsinfo"
            .Item(i).SyntaxPosition = 2
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = InitializeFSUtilFileSystemInfoData()

            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Hard link create"
            .Item(i).Description = "Create a hard link (a directory entry for a file)"
            .Item(i).Switch = "hardlink create"
            ' The switch holds two words separated by a space, so both travel together as one
            ' switch value.
            .Item(i).SyntaxPosition = 2
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = InitializeFSUtilHardLinkCreateData()

            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Help"
            .Item(i).Switch = ""
            .Item(i).SyntaxPosition = 2
            .Item(i).Index = i
            .Item(i).ExecuteOnDBLClick = True
            ' Unlike its siblings, this entry gets no child collection, so IsLeaf marks it as the
            ' end of its branch.
            .Item(i).IsLeaf = True

            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Object ID"
            .Item(i).Description = "Manage object identifiers, which are used by the Windows operating system to track objects such as files and directories"
            .Item(i).Switch = "objectid"
            .Item(i).SyntaxPosition = 2
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = InitializeFSUtilObjectIDData()

            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Quota"
            .Item(i).Description = "Manage disk quotas on NTFS volumes to provide more precise control of network-based storage"
            .Item(i).Switch = "quota"
            .Item(i).SyntaxPosition = 2
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = InitializeFSUtilQuotaData()

            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Repair"
            .Item(i).Description = "Self healing management"
            .Item(i).Switch = "repair"
            ' Repair, Resource, Tiering and Transaction all take their position from the counter
            ' rather than from the literal.
            .Item(i).SyntaxPosition = globalNextSyntaxPosition_
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = InitializeFSUtilRepairData()

            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Reparse point"
            .Item(i).Description = "Query or delete reparse points (NTFS file system objects that have a definable attribute containing user-controlled data)"
            .Item(i).Switch = "reparsepoint"
            .Item(i).SyntaxPosition = 2
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = InitializeFSUtilReparsePointData()

            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Resource"
            .Item(i).Description = "Transactional Resource Manager management"
            .Item(i).Switch = "resource"
            .Item(i).SyntaxPosition = globalNextSyntaxPosition_
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = InitializeFSUtilResourceData()

            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Sparse"
            .Item(i).Description = "Manage files with one or more regions of unallocated data"
            .Item(i).Switch = "sparse"
            .Item(i).SyntaxPosition = 2
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = InitializeFSUtilSparseData()

            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Tiering"
            .Item(i).Description = "Storage tiering property management"
            .Item(i).Switch = "tiering"
            .Item(i).SyntaxPosition = globalNextSyntaxPosition_
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = InitializeFSUtilTieringData()

            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Transaction"
            .Item(i).Description = "Transaction management"
            .Item(i).Switch = "transaction"
            .Item(i).SyntaxPosition = globalNextSyntaxPosition_
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = InitializeFSUtilTransactionData()

            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "USN"
            .Item(i).Description = "Manage the update sequence number (USN) change journal, which provides a persistent log of all changes made to files on the volume"
            .Item(i).Switch = "usn"
            .Item(i).SyntaxPosition = 2
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = InitializeFSUtilUSNData()

            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Volume"
            .Item(i).Description = "Dismount a volume, query to see how much free space is available on a disk, or find a file that is using a specified cluster"
            .Item(i).Switch = "volume"
            .Item(i).SyntaxPosition = 2
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = InitializeFSUtilVolumeData()

            ' Seventeen entries leave i at 16, so Count becomes 17; deriving Count from i keeps it
            ' correct when entries are added or removed.
            .Count = i + 1
            ' Restores the counter raised at the start, so the caller and later sibling builds see
            ' their original value.
            globalNextSyntaxPosition_ -= 1

        End With

    End Function

End Module
