''' <summary>
''' This module declares no fields. The only outside state this code writes is
''' globalNextSyntaxPosition_.
''' </summary>
Module FileAndFolderManagement

    ''' <summary>
    ''' Builds the first level of the file and folder command tree from scratch on every call. It
    ''' produces 52 command entries, at Item(0) to Item(51), and the list order is the order of the
    ''' blocks below.
    ''' </summary>
    Function InitializeFileAndFolderVirtualListviewTrEE_Items() As MyCommandItemCollection

        ' A new collection is created per call, so nothing from an earlier call's collection is
        ' reused here.
        Dim tempCommandItemCollection As New MyCommandItemCollection

        ' TrEE level 1
        tempCommandItemCollection.ExtractDataOfSelectedItemOnly = True
        ' -1 means no entry is selected yet, since valid entry indices start at 0.
        tempCommandItemCollection.CurrentlySelectedItemIndex = -1
        ' Starts at -1 because each block increments before use. The first entry therefore lands
        ' at index 0, and at the end nextItem holds the last index rather than the count.
        Dim nextItem As Integer = -1
        ' This value never changes in this function, so every entry gets SyntaxPosition 1, the
        ' tree level 1 noted above.
        Dim nextSyntaxPosition As Integer = 1

        'add item
        nextItem += 1
        ' Grows Item to nextItem + 1 slots and keeps the entries already filled; ReDim Preserve
        ' copies them into a new array each time. This must run after the increment and before any
        ' field is written, or the writes target a slot that does not exist yet and raise
        ' IndexOutOfRangeException.
        ReDim Preserve tempCommandItemCollection.Item(nextItem)
        ' DisplayName holds the entry's label and Switch the command word, and the two are set
        ' independently. In this block both read Assoc, but many later blocks differ: Compare
        ' files uses Comp, File Delete uses Del and File compare uses Fc. Code that needs the
        ' command word has to read Switch, not DisplayName.
        tempCommandItemCollection.Item(nextItem).DisplayName = "Assoc"
        ' Not every block sets Description. DFS utility, IO log sum, Take ownership and Tree, for
        ' example, assign none, and several of those put their explanatory text into FullName
        ' instead. Those entries keep whatever value the new slot held for this field.
        tempCommandItemCollection.Item(nextItem).Description = "Display or modify file extension associations"
        ' The constant 1 places every entry of this list one level above the FSUtility subcommand
        ' entries built in this document. Those take 2, either as a literal or from the raised
        ' global.
        tempCommandItemCollection.Item(nextItem).SyntaxPosition = nextSyntaxPosition
        tempCommandItemCollection.Item(nextItem).Switch = "Assoc"
        ' Index mirrors the array position because both come from nextItem. Moving or inserting a
        ' block keeps them in step as long as the block keeps its increment, ReDim, assign order.
        tempCommandItemCollection.Item(nextItem).Index = nextItem
        ' All 52 blocks in this function set IsCommandRoot. The nested entries built by the
        ' FSUtility and FSUtil builders in this document never set it, so this flag separates
        ' these command heads from the lists beneath them.
        tempCommandItemCollection.Item(nextItem).IsCommandRoot = True
        ' Only entries with this line set ExecuteOnDBLClick. Blocks without it leave the field as
        ' the new slot holds it.
        tempCommandItemCollection.Item(nextItem).ExecuteOnDBLClick = True
        ' Each command's sub-option list is built right here by its own initializer, so every
        ' initializer below runs on every call of this function.
        tempCommandItemCollection.Item(nextItem).SubCommandsCollection = Assoc.InitializeAssocData

        'add item
        nextItem += 1
        ReDim Preserve tempCommandItemCollection.Item(nextItem)
        tempCommandItemCollection.Item(nextItem).Description = "Display, set, or remove attributes assigned to files or directories"
        tempCommandItemCollection.Item(nextItem).DisplayName = "Attrib"
        tempCommandItemCollection.Item(nextItem).SyntaxPosition = nextSyntaxPosition
        tempCommandItemCollection.Item(nextItem).Switch = "Attrib"
        ' With nextItem at 1 here, Attrib gets Index 1 and is stored in Item(1), one step after
        ' Assoc at 0.
        tempCommandItemCollection.Item(nextItem).Index = nextItem
        tempCommandItemCollection.Item(nextItem).IsCommandRoot = True
        tempCommandItemCollection.Item(nextItem).ExecuteOnDBLClick = True
        ' The call has no parentheses, which Visual Basic accepts for a function without
        ' parameters. It still runs the builder and stores its returned collection. The module
        ' prefix names which module's builder runs.
        tempCommandItemCollection.Item(nextItem).SubCommandsCollection = Attrib.InitializeAttribData

        'add item
        nextItem += 1
        ReDim Preserve tempCommandItemCollection.Item(nextItem)
        ' Like the other GUI entries, NT backup gets a label, a description and a Switch, but the
        ' block calls no option builder, so the entry has no nested list.
        tempCommandItemCollection.Item(nextItem).DisplayName = "NT backup GUI"
        tempCommandItemCollection.Item(nextItem).Description = "Windows NTBackup Wizard. Backup user data."
        tempCommandItemCollection.Item(nextItem).SyntaxPosition = nextSyntaxPosition
        ' GUI entries name the program file with its extension (.exe or .msc), unlike the bare
        ' console command names used elsewhere.
        tempCommandItemCollection.Item(nextItem).Switch = "Ntbackup.exe"
        tempCommandItemCollection.Item(nextItem).Index = nextItem
        tempCommandItemCollection.Item(nextItem).IsCommandRoot = True
        ' GUI entries assign no SubCommandsCollection, so their sub-option list stays as the new
        ' slot holds it.
        tempCommandItemCollection.Item(nextItem).IsGUITool = True
        ' Each of the eight IsGUITool entries in this list (NT backup GUI, Depends, File server
        ' mgmt, File srv Rsrc mgr, Services for NFS, Folder options, MSI CUU and Shared folders)
        ' also sets ExecuteOnDBLClick and assigns no SubCommandsCollection. Keep those three
        ' settings together when adding another GUI entry.
        tempCommandItemCollection.Item(nextItem).ExecuteOnDBLClick = True

        'add item
        nextItem += 1
        ReDim Preserve tempCommandItemCollection.Item(nextItem)
        ' Compact lands at index 3. Every index after it shifts by one if a block is inserted
        ' above, which is harmless because Index is taken from nextItem rather than written as a
        ' literal.
        tempCommandItemCollection.Item(nextItem).DisplayName = "Compact"
        tempCommandItemCollection.Item(nextItem).Description = "Display or alter the compression of files or directories on NTFS partitions"
        tempCommandItemCollection.Item(nextItem).SyntaxPosition = nextSyntaxPosition
        tempCommandItemCollection.Item(nextItem).Switch = "Compact"
        tempCommandItemCollection.Item(nextItem).Index = nextItem
        tempCommandItemCollection.Item(nextItem).IsCommandRoot = True
        tempCommandItemCollection.Item(nextItem).ExecuteOnDBLClick = True
        ' The builder runs last in the block. If it throws, Item(3) has already been given its
        ' other fields, and the whole function exits before Count and Return are reached.
        tempCommandItemCollection.Item(nextItem).SubCommandsCollection = Compact.InitializeCompactData

        'add item
        nextItem += 1
        ReDim Preserve tempCommandItemCollection.Item(nextItem)
        tempCommandItemCollection.Item(nextItem).DisplayName = "Compare files"
        tempCommandItemCollection.Item(nextItem).Description = "Compare the contents of two files or sets of files byte-by-byte"
        tempCommandItemCollection.Item(nextItem).SyntaxPosition = nextSyntaxPosition
        ' Compare files stores Comp as its command word. The File compare entry further down
        ' stores Fc, so the two similar labels lead to different commands and different builders.
        tempCommandItemCollection.Item(nextItem).Switch = "Comp"
        tempCommandItemCollection.Item(nextItem).Index = nextItem
        tempCommandItemCollection.Item(nextItem).IsCommandRoot = True
        tempCommandItemCollection.Item(nextItem).ExecuteOnDBLClick = True
        tempCommandItemCollection.Item(nextItem).SubCommandsCollection = Compare.InitializeCompareData

        'add item
        nextItem += 1
        ReDim Preserve tempCommandItemCollection.Item(nextItem)
        tempCommandItemCollection.Item(nextItem).DisplayName = "File Delete"
        tempCommandItemCollection.Item(nextItem).Description = "Delete one or more files"
        tempCommandItemCollection.Item(nextItem).SyntaxPosition = nextSyntaxPosition
        ' The label is File Delete but the command word is the short Del, and the builder below
        ' comes from a module named Delete. None of the three strings has to match the others.
        tempCommandItemCollection.Item(nextItem).Switch = "Del"
        tempCommandItemCollection.Item(nextItem).Index = nextItem
        tempCommandItemCollection.Item(nextItem).IsCommandRoot = True
        ' This block sets no ExecuteOnDBLClick, the first entry in the list without it. Assoc
        ' through Compare files all set it.
        tempCommandItemCollection.Item(nextItem).SubCommandsCollection = Delete.InitializeDeleteData

        'add item
        nextItem += 1
        ReDim Preserve tempCommandItemCollection.Item(nextItem)
        ' Within a block the order of field assignments does not matter, as long as all of them
        ' come after the ReDim. Some entries carry both FullName and DisplayName.
        tempCommandItemCollection.Item(nextItem).FullName = "Dependency walker"
        tempCommandItemCollection.Item(nextItem).Description = "Scan any 32-bit or 64-bit Windows module (exe, dll, ocx, sys, etc.) and build a hierarchical tree diagram of all dependent modules"
        tempCommandItemCollection.Item(nextItem).DisplayName = "Depends"
        tempCommandItemCollection.Item(nextItem).SyntaxPosition = nextSyntaxPosition
        ' Depends.exe keeps its extension in Switch and, being a GUI entry, gets no option
        ' builder; its description is the only detail the entry carries beyond the label and
        ' FullName.
        tempCommandItemCollection.Item(nextItem).Switch = "Depends.exe"
        tempCommandItemCollection.Item(nextItem).Index = nextItem
        tempCommandItemCollection.Item(nextItem).IsCommandRoot = True
        tempCommandItemCollection.Item(nextItem).IsGUITool = True
        tempCommandItemCollection.Item(nextItem).ExecuteOnDBLClick = True

        'add item
        nextItem += 1
        ReDim Preserve tempCommandItemCollection.Item(nextItem)
        tempCommandItemCollection.Item(nextItem).FullName = "Distributed File System (DFS) Commands "
        tempCommandItemCollection.Item(nextItem).Description = "Configure DFS folders and folder targets in a DFS namespace"
        tempCommandItemCollection.Item(nextItem).DisplayName = "DFS command"
        tempCommandItemCollection.Item(nextItem).SyntaxPosition = nextSyntaxPosition
        ' Dfscmd is marked as a pro command but does not set ExecuteOnDBLClick. The next entry,
        ' Dfsutil, sets both, which shows the two flags are set independently in this list.
        tempCommandItemCollection.Item(nextItem).Switch = "Dfscmd"
        tempCommandItemCollection.Item(nextItem).Index = nextItem
        tempCommandItemCollection.Item(nextItem).IsCommandRoot = True
        ' Of the 52 entries, only Dfscmd, Dfsutil, Mapadmin and Mount set IsProCommand.
        tempCommandItemCollection.Item(nextItem).IsProCommand = True
        ' The builder module is spelled DFSCmd while the Switch is Dfscmd. Only the Switch string
        ' is stored in the entry; the module name is used just for this call.
        tempCommandItemCollection.Item(nextItem).SubCommandsCollection = DFSCmd.InitializeDFSCmdData

        'add item
        nextItem += 1
        ReDim Preserve tempCommandItemCollection.Item(nextItem)
        tempCommandItemCollection.Item(nextItem).FullName = "Distributed File System Utility"
        ' DFS utility gets a FullName and a DisplayName but no Description, so any text shown from
        ' Description is absent for this entry.
        tempCommandItemCollection.Item(nextItem).DisplayName = "DFS utility"
        tempCommandItemCollection.Item(nextItem).SyntaxPosition = nextSyntaxPosition
        tempCommandItemCollection.Item(nextItem).Switch = "Dfsutil"
        tempCommandItemCollection.Item(nextItem).Index = nextItem
        tempCommandItemCollection.Item(nextItem).IsCommandRoot = True
        tempCommandItemCollection.Item(nextItem).ExecuteOnDBLClick = True
        ' Of the four pro entries, Dfsutil and Mount also set ExecuteOnDBLClick, while Dfscmd and
        ' Map admin leave it unset.
        tempCommandItemCollection.Item(nextItem).IsProCommand = True
        tempCommandItemCollection.Item(nextItem).SubCommandsCollection = DFSUtil.InitializeDFSUtilData

        'add item
        nextItem += 1
        ReDim Preserve tempCommandItemCollection.Item(nextItem)
        tempCommandItemCollection.Item(nextItem).Description = "Display information on disk usage for a directory tree(s)"
        tempCommandItemCollection.Item(nextItem).DisplayName = "Directory use"
        tempCommandItemCollection.Item(nextItem).SyntaxPosition = nextSyntaxPosition
        ' Diruse sits at index 9 and, like File Delete, has an option builder but no double-click
        ' flag.
        tempCommandItemCollection.Item(nextItem).Switch = "Diruse"
        tempCommandItemCollection.Item(nextItem).Index = nextItem
        tempCommandItemCollection.Item(nextItem).IsCommandRoot = True
        ' DirectoryUse.InitializeDirectoryUseData is a different builder from
        ' Directory.InitializeDirectoryData, which the Dir entry near the end calls. The two
        ' module names differ only by the suffix Use.
        tempCommandItemCollection.Item(nextItem).SubCommandsCollection = DirectoryUse.InitializeDirectoryUseData

        'add item
        nextItem += 1
        ReDim Preserve tempCommandItemCollection.Item(nextItem)
        ' EFS info has no Description. Its FullName holds both a name and a sentence about what
        ' the command does, separated by a full stop.
        tempCommandItemCollection.Item(nextItem).FullName = "Encryption File System Information. Display information of encrypted files on NTFS partitions"
        tempCommandItemCollection.Item(nextItem).DisplayName = "EFS info"
        tempCommandItemCollection.Item(nextItem).SyntaxPosition = nextSyntaxPosition
        tempCommandItemCollection.Item(nextItem).Switch = "Efsinfo"
        tempCommandItemCollection.Item(nextItem).Index = nextItem
        tempCommandItemCollection.Item(nextItem).IsCommandRoot = True
        tempCommandItemCollection.Item(nextItem).SubCommandsCollection = EFSInfo.InitializeEFSInfoData

        'add item
        nextItem += 1
        ReDim Preserve tempCommandItemCollection.Item(nextItem)
        tempCommandItemCollection.Item(nextItem).DisplayName = "Expand"
        tempCommandItemCollection.Item(nextItem).Description = "Expand or decompress one or more compressed files"
        tempCommandItemCollection.Item(nextItem).SyntaxPosition = nextSyntaxPosition
        ' Expand lands at index 11. Its Switch equals its DisplayName, so either would give the
        ' same text here, unlike most later blocks.
        tempCommandItemCollection.Item(nextItem).Switch = "Expand"
        tempCommandItemCollection.Item(nextItem).Index = nextItem
        tempCommandItemCollection.Item(nextItem).IsCommandRoot = True
        tempCommandItemCollection.Item(nextItem).SubCommandsCollection = Expand.InitializeExpandData

        'add item
        nextItem += 1
        ReDim Preserve tempCommandItemCollection.Item(nextItem)
        tempCommandItemCollection.Item(nextItem).DisplayName = "File compare"
        tempCommandItemCollection.Item(nextItem).Description = "Compare two files or sets of files and display the differences between them"
        tempCommandItemCollection.Item(nextItem).SyntaxPosition = nextSyntaxPosition
        ' Fc is the command word for File compare. The entry at index 4, Compare files, uses Comp,
        ' so the two neighbours must not be told apart by their labels alone.
        tempCommandItemCollection.Item(nextItem).Switch = "Fc"
        tempCommandItemCollection.Item(nextItem).Index = nextItem
        tempCommandItemCollection.Item(nextItem).IsCommandRoot = True
        tempCommandItemCollection.Item(nextItem).SubCommandsCollection = FileCompare.InitializeFileCompareData

        'add item
        nextItem += 1
        ReDim Preserve tempCommandItemCollection.Item(nextItem)
        tempCommandItemCollection.Item(nextItem).DisplayName = "File server mgmt"
        ' FullName is assigned after DisplayName here and before it in other blocks. Each field is
        ' written only once per block, so the last value written is the one kept.
        tempCommandItemCollection.Item(nextItem).FullName = "File Server Management Console"
        tempCommandItemCollection.Item(nextItem).Description = "Manage access to shared files, share files, defragment disks, and manage disks and partitons"
        tempCommandItemCollection.Item(nextItem).SyntaxPosition = nextSyntaxPosition
        ' Switch ends in .msc here, as it does for fsrm.msc, nfsmgmt.msc and Fsmgmt.msc. The other
        ' GUI entries use .exe names (Ntbackup.exe, Depends.exe, Msicuu.exe), and Folder options
        ' uses Control.exe followed by an argument.
        tempCommandItemCollection.Item(nextItem).Switch = "Filesvr.msc"
        tempCommandItemCollection.Item(nextItem).Index = nextItem
        tempCommandItemCollection.Item(nextItem).IsCommandRoot = True
        tempCommandItemCollection.Item(nextItem).IsGUITool = True
        tempCommandItemCollection.Item(nextItem).ExecuteOnDBLClick = True

        'add item
        nextItem += 1
        ReDim Preserve tempCommandItemCollection.Item(nextItem)
        tempCommandItemCollection.Item(nextItem).DisplayName = "File srv Rsrc mgr"
        tempCommandItemCollection.Item(nextItem).FullName = "File Server Resource Manager"
        tempCommandItemCollection.Item(nextItem).Description = "Manage directory quotas and file screens"
        tempCommandItemCollection.Item(nextItem).SyntaxPosition = nextSyntaxPosition
        ' This Switch is stored in lower case, unlike most others in the list. The string is kept
        ' exactly as written, so any comparison against it depends on how the comparing code
        ' treats case.
        tempCommandItemCollection.Item(nextItem).Switch = "fsrm.msc"
        tempCommandItemCollection.Item(nextItem).Index = nextItem
        tempCommandItemCollection.Item(nextItem).IsCommandRoot = True
        tempCommandItemCollection.Item(nextItem).IsGUITool = True
        tempCommandItemCollection.Item(nextItem).ExecuteOnDBLClick = True

        'add item
        nextItem += 1
        ReDim Preserve tempCommandItemCollection.Item(nextItem)
        tempCommandItemCollection.Item(nextItem).DisplayName = "Services for NFS"
        tempCommandItemCollection.Item(nextItem).FullName = "Services for Network File System (NFS)"
        tempCommandItemCollection.Item(nextItem).Description = "Configure and manage Services for NFS"
        tempCommandItemCollection.Item(nextItem).SyntaxPosition = nextSyntaxPosition
        ' Services for NFS is the third .msc GUI entry in a row. Like the two before it, it sets
        ' no builder and relies on the GUI, double-click and root flags.
        tempCommandItemCollection.Item(nextItem).Switch = "nfsmgmt.msc"
        tempCommandItemCollection.Item(nextItem).Index = nextItem
        tempCommandItemCollection.Item(nextItem).IsCommandRoot = True
        tempCommandItemCollection.Item(nextItem).IsGUITool = True
        tempCommandItemCollection.Item(nextItem).ExecuteOnDBLClick = True

        'add item
        nextItem += 1
        ReDim Preserve tempCommandItemCollection.Item(nextItem)
        tempCommandItemCollection.Item(nextItem).DisplayName = "File version"
        tempCommandItemCollection.Item(nextItem).Description = "Display file version information"
        tempCommandItemCollection.Item(nextItem).SyntaxPosition = nextSyntaxPosition
        ' Filever lands at index 16 and gets its options from FileVersion, another case where the
        ' module name is longer than the command word.
        tempCommandItemCollection.Item(nextItem).Switch = "Filever"
        tempCommandItemCollection.Item(nextItem).Index = nextItem
        tempCommandItemCollection.Item(nextItem).IsCommandRoot = True
        tempCommandItemCollection.Item(nextItem).SubCommandsCollection = FileVersion.InitializeFileVersionData

        'add item
        nextItem += 1
        ReDim Preserve tempCommandItemCollection.Item(nextItem)
        tempCommandItemCollection.Item(nextItem).DisplayName = "Find"
        tempCommandItemCollection.Item(nextItem).Description = "Search for a string of text in a file or files, and display lines of text that contain the specified string"
        tempCommandItemCollection.Item(nextItem).SyntaxPosition = nextSyntaxPosition
        ' Find and Findstr are separate entries, each with its own builder, so changing one option
        ' list does not affect the other.
        tempCommandItemCollection.Item(nextItem).Switch = "Find"
        tempCommandItemCollection.Item(nextItem).Index = nextItem
        tempCommandItemCollection.Item(nextItem).IsCommandRoot = True
        tempCommandItemCollection.Item(nextItem).SubCommandsCollection = Find.InitializeFindData

        'add item
        nextItem += 1
        ReDim Preserve tempCommandItemCollection.Item(nextItem)
        tempCommandItemCollection.Item(nextItem).DisplayName = "Find string"
        tempCommandItemCollection.Item(nextItem).Description = "Search for patterns of text in files"
        tempCommandItemCollection.Item(nextItem).SyntaxPosition = nextSyntaxPosition
        ' Find string is at index 18, right after Find at 17. Reordering them changes both Index
        ' values, because each block takes its Index from nextItem.
        tempCommandItemCollection.Item(nextItem).Switch = "Findstr"
        tempCommandItemCollection.Item(nextItem).Index = nextItem
        tempCommandItemCollection.Item(nextItem).IsCommandRoot = True
        tempCommandItemCollection.Item(nextItem).SubCommandsCollection = FindString.InitializeFindStringData

        'add item
        nextItem += 1
        ReDim Preserve tempCommandItemCollection.Item(nextItem)
        tempCommandItemCollection.Item(nextItem).DisplayName = "Folder options"
        tempCommandItemCollection.Item(nextItem).Description = "change the way files and folders function, how items are displayed and how files are searched"
        tempCommandItemCollection.Item(nextItem).SyntaxPosition = nextSyntaxPosition
        ' Switch can hold a full command line: here it is the program name plus the argument
        ' folders, not just an executable name.
        tempCommandItemCollection.Item(nextItem).Switch = "Control.exe folders"
        tempCommandItemCollection.Item(nextItem).Index = nextItem
        tempCommandItemCollection.Item(nextItem).IsCommandRoot = True
        ' Folder options is a GUI entry, although its Switch names Control.exe plus an argument
        ' rather than a .msc or a standalone .exe file.
        tempCommandItemCollection.Item(nextItem).IsGUITool = True
        tempCommandItemCollection.Item(nextItem).ExecuteOnDBLClick = True

        'add item
        nextItem += 1
        ReDim Preserve tempCommandItemCollection.Item(nextItem)
        tempCommandItemCollection.Item(nextItem).DisplayName = "For files"
        tempCommandItemCollection.Item(nextItem).Description = "Select and execute a command on a file or set of files"
        tempCommandItemCollection.Item(nextItem).SyntaxPosition = nextSyntaxPosition
        ' Forfiles lands at index 20. It has a builder and no double-click flag, the most common
        ' combination among the console entries in this list.
        tempCommandItemCollection.Item(nextItem).Switch = "Forfiles"
        tempCommandItemCollection.Item(nextItem).Index = nextItem
        tempCommandItemCollection.Item(nextItem).IsCommandRoot = True
        tempCommandItemCollection.Item(nextItem).SubCommandsCollection = ForFiles.InitializeForFilesData

        'add item
        nextItem += 1
        ReDim Preserve tempCommandItemCollection.Item(nextItem)
        tempCommandItemCollection.Item(nextItem).FullName = "File System Utility"
        tempCommandItemCollection.Item(nextItem).Description = "Perform tasks that are related to file allocation table (FAT) and NTFS file systems, such as managing reparse points, managing sparse files, or dismounting volumes"
        tempCommandItemCollection.Item(nextItem).DisplayName = "FS utility"
        tempCommandItemCollection.Item(nextItem).SyntaxPosition = nextSyntaxPosition
        ' Fsutil lands at index 21. Its nested list is the one whose builder raises and lowers the
        ' shared syntax position.
        tempCommandItemCollection.Item(nextItem).Switch = "Fsutil"
        tempCommandItemCollection.Item(nextItem).Index = nextItem
        tempCommandItemCollection.Item(nextItem).IsCommandRoot = True
        ' The FSUtility builder raises globalNextSyntaxPosition_ by one and gives that value to
        ' its 8dot3 name, Repair, Resource, Tiering and Transaction entries. It lowers the global
        ' again before returning. This function does not write the global until the Directory
        ' block further down, so the value seen here is whatever the global held on entry. A
        ' completed earlier call of this function ends with it at 1, which gives those five
        ' entries 2, the same as the literal 2 of their siblings.
        tempCommandItemCollection.Item(nextItem).SubCommandsCollection = FSUtility.InitializeFSUtilityData

        'add item
        nextItem += 1
        ReDim Preserve tempCommandItemCollection.Item(nextItem)
        tempCommandItemCollection.Item(nextItem).FullName = "File Type Extension Associations"
        tempCommandItemCollection.Item(nextItem).Description = "Display or modify file types that are used in file name extension associations"
        tempCommandItemCollection.Item(nextItem).DisplayName = "File type"
        tempCommandItemCollection.Item(nextItem).SyntaxPosition = nextSyntaxPosition
        ' Ftype lands at index 22. It is distinct from Assoc at index 0, with its own Switch and
        ' its own builder.
        tempCommandItemCollection.Item(nextItem).Switch = "Ftype"
        tempCommandItemCollection.Item(nextItem).Index = nextItem
        tempCommandItemCollection.Item(nextItem).IsCommandRoot = True
        tempCommandItemCollection.Item(nextItem).SubCommandsCollection = Ftype.InitializeFtypeData

        'add item
        nextItem += 1
        ReDim Preserve tempCommandItemCollection.Item(nextItem)
        tempCommandItemCollection.Item(nextItem).DisplayName = "FRS health chk"
        tempCommandItemCollection.Item(nextItem).FullName = "File Replication Service Health Check"
        tempCommandItemCollection.Item(nextItem).Description = "retrieve FRS-related state information that can be used to monitor or troubleshoot an FRS system"
        tempCommandItemCollection.Item(nextItem).SyntaxPosition = nextSyntaxPosition
        ' The underscore in Health_chk is part of the stored Switch string and is kept exactly as
        ' written.
        tempCommandItemCollection.Item(nextItem).Switch = "Health_chk"
        tempCommandItemCollection.Item(nextItem).Index = nextItem
        tempCommandItemCollection.Item(nextItem).IsCommandRoot = True
        tempCommandItemCollection.Item(nextItem).SubCommandsCollection = HealthChk.InitializeHealthChkData

        'add item
        nextItem += 1
        ReDim Preserve tempCommandItemCollection.Item(nextItem)
        tempCommandItemCollection.Item(nextItem).DisplayName = "IO log sum"
        tempCommandItemCollection.Item(nextItem).FullName = "File Replication Service Inbound and Outbound Logs Summary Report Tool"
        ' IO log sum has a FullName but no Description. It sets no double-click flag, and its
        ' options come from IOLogSum.
        tempCommandItemCollection.Item(nextItem).SyntaxPosition = nextSyntaxPosition
        tempCommandItemCollection.Item(nextItem).Switch = "Iologsum"
        tempCommandItemCollection.Item(nextItem).Index = nextItem
        tempCommandItemCollection.Item(nextItem).IsCommandRoot = True
        tempCommandItemCollection.Item(nextItem).SubCommandsCollection = IOLogSum.InitializeIOLogSumData

        'add item
        nextItem += 1
        ReDim Preserve tempCommandItemCollection.Item(nextItem)
        tempCommandItemCollection.Item(nextItem).DisplayName = "In use"
        tempCommandItemCollection.Item(nextItem).Description = "replace a file which is in use by the operating system upon reboot"
        tempCommandItemCollection.Item(nextItem).SyntaxPosition = nextSyntaxPosition
        ' Inuse lands at index 25. Its command word is the lower-case-after-first form, matching
        ' its builder module Inuse exactly.
        tempCommandItemCollection.Item(nextItem).Switch = "Inuse"
        tempCommandItemCollection.Item(nextItem).Index = nextItem
        tempCommandItemCollection.Item(nextItem).IsCommandRoot = True
        tempCommandItemCollection.Item(nextItem).SubCommandsCollection = Inuse.InitializeInuseData

        'add item
        nextItem += 1
        ReDim Preserve tempCommandItemCollection.Item(nextItem)
        tempCommandItemCollection.Item(nextItem).DisplayName = "Macintosh file"
        tempCommandItemCollection.Item(nextItem).Description = "manage File Server for Macintosh servers, volumes, directories, and files"
        tempCommandItemCollection.Item(nextItem).SyntaxPosition = nextSyntaxPosition
        ' Macfile lands at index 26 and has only a builder, with no double-click, GUI or pro flag.
        tempCommandItemCollection.Item(nextItem).Switch = "Macfile"
        tempCommandItemCollection.Item(nextItem).Index = nextItem
        tempCommandItemCollection.Item(nextItem).IsCommandRoot = True
        tempCommandItemCollection.Item(nextItem).SubCommandsCollection = MacFile.InitializeMacFileData

        'add item
        nextItem += 1
        ReDim Preserve tempCommandItemCollection.Item(nextItem)
        tempCommandItemCollection.Item(nextItem).FullName = "Windows Installer Cleanup Utility. Remove "
        tempCommandItemCollection.Item(nextItem).DisplayName = "MSI CUU"
        tempCommandItemCollection.Item(nextItem).Description = "remove Windows Installer-related registry settings from computers in the event of a problem"
        tempCommandItemCollection.Item(nextItem).SyntaxPosition = nextSyntaxPosition
        ' MSI CUU is a GUI entry with an .exe Switch. The next block, MSI zap, is a console entry
        ' with a builder, so the two related entries carry different flags.
        tempCommandItemCollection.Item(nextItem).Switch = "Msicuu.exe"
        tempCommandItemCollection.Item(nextItem).Index = nextItem
        tempCommandItemCollection.Item(nextItem).IsCommandRoot = True
        tempCommandItemCollection.Item(nextItem).IsGUITool = True
        tempCommandItemCollection.Item(nextItem).ExecuteOnDBLClick = True

        'add item
        nextItem += 1
        ReDim Preserve tempCommandItemCollection.Item(nextItem)
        tempCommandItemCollection.Item(nextItem).FullName = "Windows Installer Zapper"
        tempCommandItemCollection.Item(nextItem).DisplayName = "MSI zap"
        tempCommandItemCollection.Item(nextItem).Description = "delete configuration data that Windows Installer maintains for products that it installs, including the directories, files, registry subkeys, and registry entries in which Windows Installer stores configuration data"
        tempCommandItemCollection.Item(nextItem).SyntaxPosition = nextSyntaxPosition
        tempCommandItemCollection.Item(nextItem).Switch = "Msizap "
        tempCommandItemCollection.Item(nextItem).Index = nextItem
        tempCommandItemCollection.Item(nextItem).IsCommandRoot = True
        ' MSI zap is not marked as a GUI tool, so unlike MSI CUU it gets a nested option list from
        ' MSIZap.
        tempCommandItemCollection.Item(nextItem).SubCommandsCollection = MSIZap.InitializeMSIZapData

        'add item
        nextItem += 1
        ReDim Preserve tempCommandItemCollection.Item(nextItem)
        tempCommandItemCollection.Item(nextItem).DisplayName = "Open files"
        tempCommandItemCollection.Item(nextItem).Description = "query, display, or disconnect files and directories that have been opened on a system"
        tempCommandItemCollection.Item(nextItem).SyntaxPosition = nextSyntaxPosition
        ' Openfiles lands at index 29. Each later index follows from the count of blocks above it,
        ' so Open files stays at 29 only while no block is added or removed before it.
        tempCommandItemCollection.Item(nextItem).Switch = "Openfiles"
        tempCommandItemCollection.Item(nextItem).Index = nextItem
        tempCommandItemCollection.Item(nextItem).IsCommandRoot = True
        tempCommandItemCollection.Item(nextItem).SubCommandsCollection = OpenFiles.InitializeOpenFilesData

        'add item
        nextItem += 1
        ReDim Preserve tempCommandItemCollection.Item(nextItem)
        tempCommandItemCollection.Item(nextItem).DisplayName = "Remote copy"
        tempCommandItemCollection.Item(nextItem).Description = "Copy files between computers"
        tempCommandItemCollection.Item(nextItem).SyntaxPosition = nextSyntaxPosition
        ' Rcp is the command word for the Remote copy label, and its builder comes from a module
        ' named Rcp.
        tempCommandItemCollection.Item(nextItem).Switch = "Rcp"
        tempCommandItemCollection.Item(nextItem).Index = nextItem
        tempCommandItemCollection.Item(nextItem).IsCommandRoot = True
        tempCommandItemCollection.Item(nextItem).SubCommandsCollection = Rcp.InitializeRcpData

        'add item
        nextItem += 1
        ReDim Preserve tempCommandItemCollection.Item(nextItem)
        tempCommandItemCollection.Item(nextItem).FullName = "Recover data"
        tempCommandItemCollection.Item(nextItem).DisplayName = "Recover"
        tempCommandItemCollection.Item(nextItem).Description = "Recover readable information from a bad or defective disk"
        tempCommandItemCollection.Item(nextItem).SyntaxPosition = nextSyntaxPosition
        ' Recover keeps the same text in Switch and DisplayName. Its FullName adds only the word
        ' data.
        tempCommandItemCollection.Item(nextItem).Switch = "Recover"
        tempCommandItemCollection.Item(nextItem).Index = nextItem
        tempCommandItemCollection.Item(nextItem).IsCommandRoot = True
        tempCommandItemCollection.Item(nextItem).SubCommandsCollection = Recover.InitializeRecoverData

        'add item
        nextItem += 1
        ReDim Preserve tempCommandItemCollection.Item(nextItem)
        tempCommandItemCollection.Item(nextItem).DisplayName = "Rename"
        tempCommandItemCollection.Item(nextItem).Description = "Rename files or directories"
        tempCommandItemCollection.Item(nextItem).SyntaxPosition = nextSyntaxPosition
        tempCommandItemCollection.Item(nextItem).Switch = "Rename"
        tempCommandItemCollection.Item(nextItem).Index = nextItem
        tempCommandItemCollection.Item(nextItem).IsCommandRoot = True
        ' Rename and Replace, the next two entries, each use their own module named after the
        ' command.
        tempCommandItemCollection.Item(nextItem).SubCommandsCollection = Rename.InitializeRenameData

        'add item
        nextItem += 1
        ReDim Preserve tempCommandItemCollection.Item(nextItem)
        tempCommandItemCollection.Item(nextItem).DisplayName = "Replace"
        tempCommandItemCollection.Item(nextItem).Description = "Replace files"
        tempCommandItemCollection.Item(nextItem).SyntaxPosition = nextSyntaxPosition
        tempCommandItemCollection.Item(nextItem).Switch = "Replace"
        tempCommandItemCollection.Item(nextItem).Index = nextItem
        tempCommandItemCollection.Item(nextItem).IsCommandRoot = True
        ' Replace lands at index 33 with a builder and no double-click flag.
        tempCommandItemCollection.Item(nextItem).SubCommandsCollection = Replace.InitializeReplaceData

        'add item
        nextItem += 1
        ReDim Preserve tempCommandItemCollection.Item(nextItem)
        tempCommandItemCollection.Item(nextItem).FullName = "Remote Storage File Analysis Utility"
        tempCommandItemCollection.Item(nextItem).Description = "display the Remote Storage status of files on local NTFS file system volumes of servers running Windows Server 2003"
        tempCommandItemCollection.Item(nextItem).DisplayName = "RS dir"
        tempCommandItemCollection.Item(nextItem).SyntaxPosition = nextSyntaxPosition
        tempCommandItemCollection.Item(nextItem).Switch = "Rsdir"
        tempCommandItemCollection.Item(nextItem).Index = nextItem
        tempCommandItemCollection.Item(nextItem).IsCommandRoot = True
        ' RS dir sets both ExecuteOnDBLClick and a nested list, as do Assoc, Sfc, Spcheck, Tree,
        ' Directory and Mount. The double-click flag is not limited to GUI entries.
        tempCommandItemCollection.Item(nextItem).ExecuteOnDBLClick = True
        tempCommandItemCollection.Item(nextItem).SubCommandsCollection = RSDir.InitializeRSDirData

        'add item
        nextItem += 1
        ReDim Preserve tempCommandItemCollection.Item(nextItem)
        tempCommandItemCollection.Item(nextItem).DisplayName = "Shared folders"
        tempCommandItemCollection.Item(nextItem).FullName = "Shared Folders Management Console"
        tempCommandItemCollection.Item(nextItem).Description = "manage shared resources over a network such as user access permissions, session activity, and shared resource properties"
        tempCommandItemCollection.Item(nextItem).SyntaxPosition = nextSyntaxPosition
        ' Shared folders uses Fsmgmt.msc. The similar File server mgmt entry uses Filesvr.msc, so
        ' the two are told apart by Switch.
        tempCommandItemCollection.Item(nextItem).Switch = "Fsmgmt.msc"
        tempCommandItemCollection.Item(nextItem).Index = nextItem
        tempCommandItemCollection.Item(nextItem).IsCommandRoot = True
        tempCommandItemCollection.Item(nextItem).IsGUITool = True
        tempCommandItemCollection.Item(nextItem).ExecuteOnDBLClick = True

        'add item
        nextItem += 1
        ReDim Preserve tempCommandItemCollection.Item(nextItem)
        tempCommandItemCollection.Item(nextItem).FullName = "System File Checker"
        tempCommandItemCollection.Item(nextItem).Description = "Scan and verify the integrity of all protected system files and replace incorrect versions with correct versions"
        tempCommandItemCollection.Item(nextItem).DisplayName = "System file chk"
        tempCommandItemCollection.Item(nextItem).SyntaxPosition = nextSyntaxPosition
        tempCommandItemCollection.Item(nextItem).Switch = "Sfc"
        tempCommandItemCollection.Item(nextItem).Index = nextItem
        tempCommandItemCollection.Item(nextItem).IsCommandRoot = True
        ' Sfc is at index 36 and sets both the double-click flag and a nested list from
        ' SysFileChecker.
        tempCommandItemCollection.Item(nextItem).ExecuteOnDBLClick = True
        tempCommandItemCollection.Item(nextItem).SubCommandsCollection = SysFileChecker.InitializeSysFileCheckerData

        'add item
        nextItem += 1
        ReDim Preserve tempCommandItemCollection.Item(nextItem)
        tempCommandItemCollection.Item(nextItem).DisplayName = "Show ACLs"
        tempCommandItemCollection.Item(nextItem).FullName = "Show Access Control Lists"
        tempCommandItemCollection.Item(nextItem).Description = "examine the access control lists (ACLs) on the registry, file system, and file and print shares, and to look at membership in local groups"
        tempCommandItemCollection.Item(nextItem).SyntaxPosition = nextSyntaxPosition
        tempCommandItemCollection.Item(nextItem).Switch = "Showaccs"
        tempCommandItemCollection.Item(nextItem).Index = nextItem
        tempCommandItemCollection.Item(nextItem).IsCommandRoot = True
        ' Show ACLs has both FullName and Description, and its option list comes from the ShowAccs
        ' module.
        tempCommandItemCollection.Item(nextItem).SubCommandsCollection = ShowAccs.InitializeShowAccsData

        'add item
        nextItem += 1
        ReDim Preserve tempCommandItemCollection.Item(nextItem)
        tempCommandItemCollection.Item(nextItem).DisplayName = "Srvc Pack chkr"
        tempCommandItemCollection.Item(nextItem).FullName = "Service Pack Checker"
        tempCommandItemCollection.Item(nextItem).Description = "Check service pack level of system components and Create report file in the current directory"
        tempCommandItemCollection.Item(nextItem).SyntaxPosition = nextSyntaxPosition
        tempCommandItemCollection.Item(nextItem).Switch = "Spcheck"
        tempCommandItemCollection.Item(nextItem).Index = nextItem
        tempCommandItemCollection.Item(nextItem).IsCommandRoot = True
        ' Service Pack Checker sets double-click and a nested list, like Sfc two entries above it.
        tempCommandItemCollection.Item(nextItem).ExecuteOnDBLClick = True
        tempCommandItemCollection.Item(nextItem).SubCommandsCollection = SPCheck.InitializeSPCheckData

        'add item
        nextItem += 1
        ReDim Preserve tempCommandItemCollection.Item(nextItem)
        tempCommandItemCollection.Item(nextItem).DisplayName = "Take ownership"
        tempCommandItemCollection.Item(nextItem).FullName = "recover access to a file that was denied by re-assigning file ownership."
        tempCommandItemCollection.Item(nextItem).SyntaxPosition = nextSyntaxPosition
        ' Take ownership has no Description. Its FullName holds a sentence describing the command
        ' rather than a name.
        tempCommandItemCollection.Item(nextItem).Switch = "Takeown"
        tempCommandItemCollection.Item(nextItem).Index = nextItem
        tempCommandItemCollection.Item(nextItem).IsCommandRoot = True
        tempCommandItemCollection.Item(nextItem).SubCommandsCollection = Takeown.InitializeTakeownData

        'add item
        nextItem += 1
        ReDim Preserve tempCommandItemCollection.Item(nextItem)
        tempCommandItemCollection.Item(nextItem).FullName = "Distributed File System and SYSVOL Replication Topology Analysis Tool"
        tempCommandItemCollection.Item(nextItem).DisplayName = "Topology chkr"
        tempCommandItemCollection.Item(nextItem).SyntaxPosition = nextSyntaxPosition
        ' Topology chkr has a FullName but no Description or double-click flag, and its options
        ' come from TopChk.
        tempCommandItemCollection.Item(nextItem).Switch = "Topchk"
        tempCommandItemCollection.Item(nextItem).Index = nextItem
        tempCommandItemCollection.Item(nextItem).IsCommandRoot = True
        tempCommandItemCollection.Item(nextItem).SubCommandsCollection = TopChk.InitializeTopChkData

        'add item
        nextItem += 1
        ReDim Preserve tempCommandItemCollection.Item(nextItem)
        tempCommandItemCollection.Item(nextItem).DisplayName = "Tree"
        tempCommandItemCollection.Item(nextItem).FullName = "Graphically display the folder structure of a drive or path"
        tempCommandItemCollection.Item(nextItem).SyntaxPosition = nextSyntaxPosition
        tempCommandItemCollection.Item(nextItem).Switch = "Tree"
        tempCommandItemCollection.Item(nextItem).Index = nextItem
        ' Here ExecuteOnDBLClick is written before IsCommandRoot, the reverse of most blocks. The
        ' resulting entry is the same, because the two writes touch different fields.
        tempCommandItemCollection.Item(nextItem).ExecuteOnDBLClick = True
        tempCommandItemCollection.Item(nextItem).IsCommandRoot = True
        tempCommandItemCollection.Item(nextItem).SubCommandsCollection = Tree.InitializeTreeData

        'add item
        nextItem += 1
        ReDim Preserve tempCommandItemCollection.Item(nextItem)
        tempCommandItemCollection.Item(nextItem).DisplayName = "Where"
        tempCommandItemCollection.Item(nextItem).Description = "Display the location of files that match the given search pattern"
        tempCommandItemCollection.Item(nextItem).SyntaxPosition = nextSyntaxPosition
        tempCommandItemCollection.Item(nextItem).Switch = "Where"
        tempCommandItemCollection.Item(nextItem).Index = nextItem
        tempCommandItemCollection.Item(nextItem).IsCommandRoot = True
        ' Where lands at index 42. Its options come from the Where module.
        tempCommandItemCollection.Item(nextItem).SubCommandsCollection = Where.InitializeWhereData

        'add item
        nextItem += 1
        ReDim Preserve tempCommandItemCollection.Item(nextItem)
        tempCommandItemCollection.Item(nextItem).DisplayName = "X copy"
        tempCommandItemCollection.Item(nextItem).Description = "Copy files and directories, including subdirectories"
        tempCommandItemCollection.Item(nextItem).SyntaxPosition = nextSyntaxPosition
        tempCommandItemCollection.Item(nextItem).Switch = "Xcopy"
        tempCommandItemCollection.Item(nextItem).Index = nextItem
        tempCommandItemCollection.Item(nextItem).IsCommandRoot = True
        ' X copy, at index 43, is the last entry built without a write to
        ' globalNextSyntaxPosition_. Each block from Directory on sets the global first.
        tempCommandItemCollection.Item(nextItem).SubCommandsCollection = XCopy.InitializeXCopyData

        'add item
        nextItem += 1
        ' Stores the current syntax position in the shared globalNextSyntaxPosition_ before this
        ' entry is built. nextSyntaxPosition is still 1, so this line and the same line in the
        ' following blocks all store 1, and after the call the global holds 1.
        globalNextSyntaxPosition_ = nextSyntaxPosition
        ' The global write comes before the ReDim and the field writes. Only its position ahead of
        ' the builder call at the end of the block matters for what the builder sees.
        ReDim Preserve tempCommandItemCollection.Item(nextItem)
        tempCommandItemCollection.Item(nextItem).DisplayName = "Directory"
        tempCommandItemCollection.Item(nextItem).FullName = "Display a list of a directory's files and subdirectories"
        tempCommandItemCollection.Item(nextItem).SyntaxPosition = nextSyntaxPosition
        tempCommandItemCollection.Item(nextItem).Switch = "Dir"
        tempCommandItemCollection.Item(nextItem).Index = nextItem
        tempCommandItemCollection.Item(nextItem).IsCommandRoot = True
        tempCommandItemCollection.Item(nextItem).ExecuteOnDBLClick = True
        ' Directory.InitializeDirectoryData runs after the global was set to 1 in this block, so
        ' any read of the global inside that builder sees 1.
        tempCommandItemCollection.Item(nextItem).SubCommandsCollection = Directory.InitializeDirectoryData

        'add item
        nextItem += 1
        ' The write is repeated before each of the eight blocks from Directory to Mount. If the
        ' previous builder left the global changed, the next builder still starts from 1.
        globalNextSyntaxPosition_ = nextSyntaxPosition
        ReDim Preserve tempCommandItemCollection.Item(nextItem)
        tempCommandItemCollection.Item(nextItem).DisplayName = "Map admin"
        tempCommandItemCollection.Item(nextItem).FullName = "manage User Name Mapping for Microsoft Services for Network File System"
        tempCommandItemCollection.Item(nextItem).SyntaxPosition = nextSyntaxPosition
        tempCommandItemCollection.Item(nextItem).Switch = "Mapadmin"
        tempCommandItemCollection.Item(nextItem).Index = nextItem
        tempCommandItemCollection.Item(nextItem).IsCommandRoot = True
        tempCommandItemCollection.Item(nextItem).IsProCommand = True
        ' Map admin is the third pro command. Unlike Mount it sets no ExecuteOnDBLClick.
        tempCommandItemCollection.Item(nextItem).SubCommandsCollection = MapAdmin.InitializeMapAdminData

        'add item
        nextItem += 1
        ' This is the same reset as in the two blocks above. It runs before RoboCopy's builder so
        ' that builder also sees 1.
        globalNextSyntaxPosition_ = nextSyntaxPosition
        ReDim Preserve tempCommandItemCollection.Item(nextItem)
        tempCommandItemCollection.Item(nextItem).DisplayName = "Robo copy"
        tempCommandItemCollection.Item(nextItem).Description = "Robust File Copy for Windows. Copy file data"
        tempCommandItemCollection.Item(nextItem).SyntaxPosition = nextSyntaxPosition
        tempCommandItemCollection.Item(nextItem).Switch = "Robocopy"
        tempCommandItemCollection.Item(nextItem).Index = nextItem
        tempCommandItemCollection.Item(nextItem).IsCommandRoot = True
        ' Robo copy is the only entry from Directory to Mount that sets a Description.
        tempCommandItemCollection.Item(nextItem).SubCommandsCollection = RoboCopy.InitializeRoboCopyData

        'add item
        nextItem += 1
        ' This restores the shared value to 1 before ShowMount's builder runs.
        globalNextSyntaxPosition_ = nextSyntaxPosition
        ReDim Preserve tempCommandItemCollection.Item(nextItem)
        tempCommandItemCollection.Item(nextItem).DisplayName = "show mount"
        tempCommandItemCollection.Item(nextItem).FullName = "display information about mounted file systems exported by Server for Network File System (NFS)"
        tempCommandItemCollection.Item(nextItem).SyntaxPosition = nextSyntaxPosition
        tempCommandItemCollection.Item(nextItem).Switch = "Showmount"
        tempCommandItemCollection.Item(nextItem).Index = nextItem
        tempCommandItemCollection.Item(nextItem).IsCommandRoot = True
        ' Showmount lands at index 47 and has no double-click flag, so it gets only its option
        ' list.
        tempCommandItemCollection.Item(nextItem).SubCommandsCollection = ShowMount.InitializeShowMountData

        'add item
        nextItem += 1
        ' This reset comes before the Sort builder, matching the other blocks in this final group.
        globalNextSyntaxPosition_ = nextSyntaxPosition
        ReDim Preserve tempCommandItemCollection.Item(nextItem)
        tempCommandItemCollection.Item(nextItem).DisplayName = "sort"
        tempCommandItemCollection.Item(nextItem).FullName = "Read input, sort data, and write the results to the screen, file, or to another device"
        tempCommandItemCollection.Item(nextItem).SyntaxPosition = nextSyntaxPosition
        tempCommandItemCollection.Item(nextItem).Switch = "Sort"
        tempCommandItemCollection.Item(nextItem).Index = nextItem
        tempCommandItemCollection.Item(nextItem).IsCommandRoot = True
        ' Sort lands at index 48. Its DisplayName is lower case while its Switch is capitalised.
        tempCommandItemCollection.Item(nextItem).SubCommandsCollection = Sort.InitializeSortData

        'add item
        nextItem += 1
        ' This reset comes before the Umount builder is called.
        globalNextSyntaxPosition_ = nextSyntaxPosition
        ReDim Preserve tempCommandItemCollection.Item(nextItem)
        tempCommandItemCollection.Item(nextItem).DisplayName = "un-mount"
        tempCommandItemCollection.Item(nextItem).FullName = "remove Network File System (NFS) mounted drives"
        tempCommandItemCollection.Item(nextItem).SyntaxPosition = nextSyntaxPosition
        tempCommandItemCollection.Item(nextItem).Switch = "Umount"
        tempCommandItemCollection.Item(nextItem).Index = nextItem
        tempCommandItemCollection.Item(nextItem).IsCommandRoot = True
        ' Umount is the command word for the un-mount label, and its options come from Umount.
        tempCommandItemCollection.Item(nextItem).SubCommandsCollection = Umount.InitializeUmountData

        'add item
        nextItem += 1
        ' This reset sits ahead of the Make link builder, like the ones in the blocks before it.
        globalNextSyntaxPosition_ = nextSyntaxPosition
        ReDim Preserve tempCommandItemCollection.Item(nextItem)
        tempCommandItemCollection.Item(nextItem).DisplayName = "Make link"
        tempCommandItemCollection.Item(nextItem).FullName = "Create a symbolic link"
        tempCommandItemCollection.Item(nextItem).SyntaxPosition = nextSyntaxPosition
        tempCommandItemCollection.Item(nextItem).Switch = "Mklink"
        tempCommandItemCollection.Item(nextItem).Index = nextItem
        tempCommandItemCollection.Item(nextItem).IsCommandRoot = True
        ' Make link lands at index 50 with Switch Mklink. It has no double-click or pro flag.
        tempCommandItemCollection.Item(nextItem).SubCommandsCollection = MakeLink.InitializeMakeLinkData

        'add item
        nextItem += 1
        ' This is the last write to the global in this function, so the global still holds 1 after
        ' Mount's builder returns, unless that builder changes it.
        globalNextSyntaxPosition_ = nextSyntaxPosition
        ReDim Preserve tempCommandItemCollection.Item(nextItem)
        tempCommandItemCollection.Item(nextItem).DisplayName = "Mount"
        tempCommandItemCollection.Item(nextItem).FullName = "mount Network File System (NFS) network shares"
        tempCommandItemCollection.Item(nextItem).SyntaxPosition = nextSyntaxPosition
        tempCommandItemCollection.Item(nextItem).Switch = "Mount"
        tempCommandItemCollection.Item(nextItem).Index = nextItem
        tempCommandItemCollection.Item(nextItem).IsCommandRoot = True
        tempCommandItemCollection.Item(nextItem).ExecuteOnDBLClick = True
        tempCommandItemCollection.Item(nextItem).IsProCommand = True
        ' Mount is the last entry, at index 51, and the fourth pro command. Its builder is the
        ' last call that can change globalNextSyntaxPosition_ before this function returns.
        tempCommandItemCollection.Item(nextItem).SubCommandsCollection = Mount.InitializeMountData

        ' Count is kept apart from the array and has to equal its length. nextItem is the last
        ' index, so with 52 entries (last index 51) Count is 51 + 1 = 52. Any block added above
        ' this line is counted without further changes.
        tempCommandItemCollection.Count = (nextItem + 1)
        ' The result has CurrentlySelectedItemIndex at -1, ExtractDataOfSelectedItemOnly True and
        ' 52 filled slots. It leaves globalNextSyntaxPosition_ at 1 unless the Mount builder
        ' changed it.
        Return tempCommandItemCollection

    End Function

End Module
