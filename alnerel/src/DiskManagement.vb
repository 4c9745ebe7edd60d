Option Strict On
Imports System.ComponentModel
Module DiskManagement
    ''' <summary>
    ''' Builds the top-level list of disk, backup and storage commands. Every entry follows the same
    ''' steps: advance startingPos, grow the array by one, fill the new slot, and store its own
    ''' position in Index. The tag comment above each block lists the same values the block assigns.
    ''' </summary>
    Public Function InitializeDiskMgmtVirtualListviewTrEE_Items() As MyCommandItemCollection

        'InitializeDiskMgmtVirtualListviewTrEE_Items this is the main treeview
        Dim thisCollection As New MyCommandItemCollection 'thisCollection is declared as new
        thisCollection.ExtractDataOfSelectedItemOnly = True
        ' -1 means no entry is selected yet, since the entries filled below use indexes from 0
        ' upward.
        thisCollection.CurrentlySelectedItemIndex = -1
        ' This starts one below the first index so that each block's leading increment gives the
        ' slot it fills. The first entry lands at 0, the last at 41.
        Dim startingPos As Integer = -1
        ' The global is raised by one for the whole build and lowered again just before returning.
        ' Entries that copy it see the raised value, and so does every Initialize...Data call
        ' below: entering at 0 gives them 1. Append, Disk RAID, Disk shadow and WB admin leave it
        ' one higher, so it is set back to 1 before each of the last three. If any of those calls
        ' throws, the lowering step never runs and the global stays one higher.
        globalNextSyntaxPosition_ += 1 'increment by 1 to start at the top

        '<tn>
        '<name>Disk</name>
        '<PN/>
        '<fullname>Launch Disk Management Console</fullname>
        '<text>Perform disk-related tasks, such as creating and formatting partitions and volumes, and assigning drive letters</text>
        '<cmd>Diskmgmt.msc</cmd>
        '</tn>
        startingPos += 1
        ' ReDim Preserve keeps the entries already filled and extends the upper bound to
        ' startingPos, so after this line the array is always exactly startingPos + 1 long. The
        ' existing elements are carried over every time, and this repeats for all 42 entries.
        ReDim Preserve thisCollection.Item(startingPos)
        thisCollection.Item(startingPos).DisplayName = "NT backup GUI"
        thisCollection.Item(startingPos).Description = "Windows NTBackup Wizard. Backup user data."
        thisCollection.Item(startingPos).SyntaxPosition = globalNextSyntaxPosition_
        thisCollection.Item(startingPos).Switch = "Ntbackup.exe"
        ' Index must equal the entry's array position. Taking it from startingPos, and never
        ' typing it in by hand, keeps that true when blocks are moved, added or removed.
        thisCollection.Item(startingPos).Index = startingPos
        thisCollection.Item(startingPos).IsCommandRoot = True
        thisCollection.Item(startingPos).IsGUITool = True
        thisCollection.Item(startingPos).ExecuteOnDBLClick = True
        '<tn>
        '<name>Backup Restore</name>
        '<PN/>
        '<fullname>Launch Backup and Restore Center</fullname>
        '<cmd>Control.exe /name microsoft.backupandrestorecenter</cmd>
        '</tn>
        startingPos += 1
        ReDim Preserve thisCollection.Item(startingPos)
        thisCollection.Item(startingPos).DisplayName = "Backup restore"
        thisCollection.Item(startingPos).FullName = "Launch Backup and Restore Center"
        thisCollection.Item(startingPos).SyntaxPosition = globalNextSyntaxPosition_
        ' The whole command, including the /name argument, is kept in Switch. It is not split into
        ' program and arguments here.
        thisCollection.Item(startingPos).Switch = "Control.exe /name microsoft.backupandrestorecenter"
        thisCollection.Item(startingPos).Index = startingPos
        thisCollection.Item(startingPos).IsCommandRoot = True
        thisCollection.Item(startingPos).IsGUITool = True
        thisCollection.Item(startingPos).ExecuteOnDBLClick = True
        '<tn>
        '<name>Chkdsk</name>
        '<fullname>Check the file system and file system metadata of a volume for logical and physical errors</fullname>
        '<cmd>Chkdsk</cmd>
        '<CL id="24">
        '</CL>
        '</tn>
        startingPos += 1
        ReDim Preserve thisCollection.Item(startingPos)
        thisCollection.Item(startingPos).DisplayName = "Check disk"
        thisCollection.Item(startingPos).Description = "Check the file system and file system metadata of a volume for logical and physical errors"
        thisCollection.Item(startingPos).SyntaxPosition = globalNextSyntaxPosition_
        thisCollection.Item(startingPos).Switch = "Chkdsk"
        thisCollection.Item(startingPos).Index = startingPos
        thisCollection.Item(startingPos).IsCommandRoot = True
        ' Check disk runs on double-click although it is not marked as a GUI tool, because
        ' ExecuteOnDBLClick and IsGUITool are set independently for each entry.
        thisCollection.Item(startingPos).ExecuteOnDBLClick = True
        ' The sub-command builder is called here, during this build, not when the node is opened.
        ' Its cost and any exception it raises land in this function, and it runs while the global
        ' is still raised by one.
        thisCollection.Item(startingPos).SubCommandsCollection = Chkdsk.InitializeChkdskData
        '<tn>
        '<name>Chkntfs</name>
        '<fullname>Display or modify automatic disk checking when the computer is started</fullname>
        '<cmd>Chkntfs</cmd>
        '<CL id="25">
        '</CL>
        '</tn>
        startingPos += 1
        ReDim Preserve thisCollection.Item(startingPos)
        thisCollection.Item(startingPos).DisplayName = "Check NTFS"
        thisCollection.Item(startingPos).Description = "Display or modify automatic disk checking when the computer is started"
        thisCollection.Item(startingPos).SyntaxPosition = globalNextSyntaxPosition_
        thisCollection.Item(startingPos).Switch = "Chkntfs"
        thisCollection.Item(startingPos).Index = startingPos
        thisCollection.Item(startingPos).IsCommandRoot = True
        thisCollection.Item(startingPos).SubCommandsCollection = ChkNTFS.InitializeChkNTFSData
        '<tn>
        '<name>Connstat</name>
        '<fullname>File Replication Service Connection Status Report</fullname>
        '<cmd>Connstat</cmd>
        '<CL id="26">
        '</CL>
        '</tn>
        startingPos += 1
        ReDim Preserve thisCollection.Item(startingPos)
        thisCollection.Item(startingPos).DisplayName = "FRS conn stat"
        thisCollection.Item(startingPos).FullName = "File Replication Service Connection Status Report"
        thisCollection.Item(startingPos).SyntaxPosition = globalNextSyntaxPosition_
        thisCollection.Item(startingPos).Switch = "Connstat"
        thisCollection.Item(startingPos).Index = startingPos
        thisCollection.Item(startingPos).IsCommandRoot = True
        thisCollection.Item(startingPos).SubCommandsCollection = Connstat.InitializeConnstatData
        '<tn>
        '<name>Convert</name>
        '<fullname>Convert file Allocation Table (FAT) and FAT32 volumes to NT File System (NTFS)</fullname>
        '<cmd>Convert</cmd>
        '<CL id="70">
        '</CL>
        '</tn>
        startingPos += 1
        ReDim Preserve thisCollection.Item(startingPos)
        thisCollection.Item(startingPos).DisplayName = "Convert"
        thisCollection.Item(startingPos).FullName = "Convert file Allocation Table (FAT) and FAT32 volumes to NT File System (NTFS)"
        thisCollection.Item(startingPos).SyntaxPosition = globalNextSyntaxPosition_
        thisCollection.Item(startingPos).Switch = "Convert"
        thisCollection.Item(startingPos).Index = startingPos
        thisCollection.Item(startingPos).IsCommandRoot = True
        thisCollection.Item(startingPos).SubCommandsCollection = Convert.InitializeConvertData
        '<tn>
        '<name>GUI Defrag tool</name>
        '<PN/>
        '<fullname>disk defragmenter GUI</fullname>
        '<text>rearrange fragmented data so your hard disk can work more efficiently</text>
        '<cmd>Dfrgui.exe</cmd>
        '</tn>
        startingPos += 1
        ReDim Preserve thisCollection.Item(startingPos)
        thisCollection.Item(startingPos).DisplayName = "disk defrag"
        thisCollection.Item(startingPos).FullName = "disk defragmenter GUI"
        thisCollection.Item(startingPos).Description = "rearrange fragmented data so your hard disk can work more efficiently"
        thisCollection.Item(startingPos).SyntaxPosition = globalNextSyntaxPosition_
        thisCollection.Item(startingPos).Switch = "Dfrgui.exe"
        thisCollection.Item(startingPos).Index = startingPos
        thisCollection.Item(startingPos).IsCommandRoot = True
        thisCollection.Item(startingPos).IsGUITool = True
        thisCollection.Item(startingPos).ExecuteOnDBLClick = True
        '<tn>
        '<name>DFS Mgmt</name>
        '<PN/>
        '<fullname>Distributed file system Management</fullname>
        '<text>Manage DFS Namespaces and DFS Replication.</text>
        '<cmd>dfsmgmt.msc</cmd>
        '</tn>
        startingPos += 1
        ReDim Preserve thisCollection.Item(startingPos)
        thisCollection.Item(startingPos).DisplayName = "DFS Mgmt"
        thisCollection.Item(startingPos).FullName = "Distributed file system Management"
        thisCollection.Item(startingPos).Description = "Manage DFS Namespaces and DFS Replication."
        thisCollection.Item(startingPos).SyntaxPosition = globalNextSyntaxPosition_
        thisCollection.Item(startingPos).Switch = "dfsmgmt.msc"
        thisCollection.Item(startingPos).Index = startingPos
        thisCollection.Item(startingPos).IsCommandRoot = True
        thisCollection.Item(startingPos).IsGUITool = True
        thisCollection.Item(startingPos).ExecuteOnDBLClick = True
        '<tn>
        '<name>defrag</name>
        '<fullname>Defragment Volume command</fullname>
        '<text>Locate and consolidate fragmented files on local volumes to improve system performance</text>
        '<cmd>Defrag</cmd>
        '<CL id="28">
        '</CL>
        '</tn>
        startingPos += 1
        ReDim Preserve thisCollection.Item(startingPos)
        thisCollection.Item(startingPos).DisplayName = "Defrag"
        thisCollection.Item(startingPos).FullName = "Defragment Volume command"
        thisCollection.Item(startingPos).Description = "Locate and consolidate fragmented files on local volumes to improve system performance"
        thisCollection.Item(startingPos).SyntaxPosition = globalNextSyntaxPosition_
        thisCollection.Item(startingPos).Switch = "Defrag"
        thisCollection.Item(startingPos).Index = startingPos
        thisCollection.Item(startingPos).IsCommandRoot = True
        thisCollection.Item(startingPos).SubCommandsCollection = Defrag.InitializeDefragData
        '<tn>
        '<name>Dfs command</name>
        '<PN/>
        '<fullname>Distributed File System Commands</fullname>
        '<text>configure a Distributed File System (DFS) tree</text>
        '<cmd>Dfscmd</cmd>
        '<CL id="82">
        '</CL>
        '</tn>
        startingPos += 1
        ReDim Preserve thisCollection.Item(startingPos)
        thisCollection.Item(startingPos).DisplayName = "DFS command"
        thisCollection.Item(startingPos).FullName = "Distributed File System Commands"
        thisCollection.Item(startingPos).Description = "configure a Distributed File System (DFS) tree"
        thisCollection.Item(startingPos).SyntaxPosition = globalNextSyntaxPosition_
        thisCollection.Item(startingPos).Switch = "Dfscmd"
        thisCollection.Item(startingPos).Index = startingPos
        thisCollection.Item(startingPos).IsCommandRoot = True
        ' IsProCommand is set on only eight entries: DFS command, DFS utility, RS diagnostics,
        ' RSM, RSS, VSS admin, Disk RAID and WB admin.
        thisCollection.Item(startingPos).IsProCommand = True
        thisCollection.Item(startingPos).SubCommandsCollection = DFSCmd.InitializeDFSCmdData
        '<tn>
        '<name>Dfs utility</name>
        '<fullname>Distributed File System Utility</fullname>
        '<text>Perform operations on DFS namespaces</text>
        '<cmd>Dfsutil</cmd>
        '<CL id="83">
        '</CL>
        '</tn>
        startingPos += 1
        ReDim Preserve thisCollection.Item(startingPos)
        thisCollection.Item(startingPos).DisplayName = "DFS utility"
        thisCollection.Item(startingPos).FullName = "Distributed File System Utility"
        thisCollection.Item(startingPos).Description = "Perform operations on DFS namespaces"
        thisCollection.Item(startingPos).SyntaxPosition = globalNextSyntaxPosition_
        thisCollection.Item(startingPos).Switch = "Dfsutil"
        thisCollection.Item(startingPos).Index = startingPos
        thisCollection.Item(startingPos).IsCommandRoot = True
        thisCollection.Item(startingPos).ExecuteOnDBLClick = True
        thisCollection.Item(startingPos).IsProCommand = True
        thisCollection.Item(startingPos).SubCommandsCollection = DFSUtil.InitializeDFSUtilData
        '<tn>
        '<name>Cleanmgr tool</name>
        '<fullname>Launch Disk Cleanup Wizard</fullname>
        '<text>free up space on your hard disk by removing temporary Internet files, removing installed components and programs that you no longer use, and emptying the Recycle Bin</text>
        '<cmd>Cleanmgr.exe</cmd>
        '</tn>
        startingPos += 1
        ReDim Preserve thisCollection.Item(startingPos)
        thisCollection.Item(startingPos).DisplayName = "Disk cleanup"
        thisCollection.Item(startingPos).FullName = "Launch Disk Cleanup Wizard"
        thisCollection.Item(startingPos).Description = "free up space on your hard disk by removing temporary Internet files, removing installed components and programs that you no longer use, and emptying the Recycle Bin"
        thisCollection.Item(startingPos).SyntaxPosition = globalNextSyntaxPosition_
        thisCollection.Item(startingPos).Switch = "Cleanmgr.exe"
        thisCollection.Item(startingPos).Index = startingPos
        thisCollection.Item(startingPos).ExecuteOnDBLClick = True
        thisCollection.Item(startingPos).IsCommandRoot = True
        thisCollection.Item(startingPos).IsGUITool = True
        '<tn>
        '<name>Gui tool disk mgmt</name>
        '<fullname>Disk Management Console</fullname>
        '<text>Perform disk-related tasks, such as creating and formatting partitions and volumes, and assigning drive letters</text>
        '<cmd>Diskmgmt.msc</cmd>
        '</tn>
        startingPos += 1
        ReDim Preserve thisCollection.Item(startingPos)
        thisCollection.Item(startingPos).DisplayName = "Disk mgmt" 'orig name was "gui tool disk mgmt"
        thisCollection.Item(startingPos).FullName = "Disk Management Console"
        thisCollection.Item(startingPos).Description = "Perform disk-related tasks, such as creating and formatting partitions and volumes, and assigning drive letters"
        thisCollection.Item(startingPos).SyntaxPosition = globalNextSyntaxPosition_
        thisCollection.Item(startingPos).Switch = "Diskmgmt.msc"
        thisCollection.Item(startingPos).Index = startingPos
        thisCollection.Item(startingPos).IsCommandRoot = True
        thisCollection.Item(startingPos).ExecuteOnDBLClick = True
        thisCollection.Item(startingPos).IsGUITool = True
        '<tn>
        ' <name>Django GUI tool</name>
        ' <fullname>Share and Storage Management</fullname>
        ' <text>Manage Shares and Volumes.</text>
        ' <cmd>Storagemgmt.msc</cmd>
        ' </tn>
        startingPos += 1
        ReDim Preserve thisCollection.Item(startingPos)
        thisCollection.Item(startingPos).DisplayName = "Share and Storage"
        thisCollection.Item(startingPos).FullName = "Share and Storage Management"
        thisCollection.Item(startingPos).Description = "Manage Shares and Volumes."
        thisCollection.Item(startingPos).SyntaxPosition = globalNextSyntaxPosition_
        thisCollection.Item(startingPos).Switch = "Storagemgmt.msc"
        thisCollection.Item(startingPos).Index = startingPos
        thisCollection.Item(startingPos).IsCommandRoot = True
        thisCollection.Item(startingPos).ExecuteOnDBLClick = True
        thisCollection.Item(startingPos).IsGUITool = True
        '<tn>
        '<name>Storage Explorer</name>
        '<PN/>
        '<fullname>Storage Explorer</fullname>
        '<text>view and manage the Fibre Channel and iSCSI fabrics that are available in a storage area network (SAN)</text>
        '<cmd>storexpl.msc</cmd>
        '</tn>
        startingPos += 1
        ReDim Preserve thisCollection.Item(startingPos)
        thisCollection.Item(startingPos).DisplayName = "Storage Explorer"
        thisCollection.Item(startingPos).FullName = "Storage Explorer"
        thisCollection.Item(startingPos).Description = "view and manage the Fibre Channel and iSCSI fabrics that are available in a storage area network (SAN)"
        thisCollection.Item(startingPos).SyntaxPosition = globalNextSyntaxPosition_
        thisCollection.Item(startingPos).Switch = "storexpl.msc"
        thisCollection.Item(startingPos).Index = startingPos
        thisCollection.Item(startingPos).IsCommandRoot = True
        thisCollection.Item(startingPos).ExecuteOnDBLClick = True
        thisCollection.Item(startingPos).IsGUITool = True
        '<tn>
        '<name>wbadmin.msc</name>
        '<PN/>
        '<fullname>Windows Server Backup</fullname>
        '<text>Perform a backup or recovery of this server.</text>
        '<cmd>wbadmin.msc</cmd>
        '</tn>
        startingPos += 1
        ReDim Preserve thisCollection.Item(startingPos)
        thisCollection.Item(startingPos).DisplayName = "Server Backup"
        thisCollection.Item(startingPos).FullName = "Windows Server Backup"
        thisCollection.Item(startingPos).Description = "Perform a backup or recovery of this server."
        thisCollection.Item(startingPos).SyntaxPosition = globalNextSyntaxPosition_
        thisCollection.Item(startingPos).Switch = "wbadmin.msc"
        thisCollection.Item(startingPos).Index = startingPos
        thisCollection.Item(startingPos).IsCommandRoot = True
        thisCollection.Item(startingPos).ExecuteOnDBLClick = True
        thisCollection.Item(startingPos).IsGUITool = True
        '<tn>
        '<name>Exec Diskpart command</name>
        '<PN/>
        '<fullname>Disk Partition Commands</fullname>
        '<text>Manage disks, partitions, volumes, or virtual hard disks</text>
        '<cmd>Diskpart</cmd>
        '<CL id="29">
        '</CL>
        '</tn>
        startingPos += 1
        ReDim Preserve thisCollection.Item(startingPos)
        thisCollection.Item(startingPos).DisplayName = "Disk partition"
        thisCollection.Item(startingPos).FullName = "Disk Partition Commands"
        thisCollection.Item(startingPos).Description = "Manage disks, partitions, volumes, or virtual hard disks"
        thisCollection.Item(startingPos).SyntaxPosition = globalNextSyntaxPosition_
        thisCollection.Item(startingPos).Switch = "Diskpart"
        thisCollection.Item(startingPos).Index = startingPos
        thisCollection.Item(startingPos).IsCommandRoot = True
        thisCollection.Item(startingPos).SubCommandsCollection = Diskpart.InitializeDiskpartData
        '<tn>
        '<name>Dskprobe tool</name>
        '<fullname>Disk Probe</fullname>
        '<text>Edit sector data for drives on computers</text>
        '<cmd>Dskprobe.exe</cmd>
        '</tn>
        startingPos += 1
        ReDim Preserve thisCollection.Item(startingPos)
        thisCollection.Item(startingPos).DisplayName = "Disk probe"
        thisCollection.Item(startingPos).Description = "Edit sector data for drives on computers"
        thisCollection.Item(startingPos).SyntaxPosition = globalNextSyntaxPosition_
        thisCollection.Item(startingPos).Switch = "Dskprobe.exe"
        thisCollection.Item(startingPos).ExecuteOnDBLClick = True
        thisCollection.Item(startingPos).Index = startingPos
        thisCollection.Item(startingPos).IsCommandRoot = True
        thisCollection.Item(startingPos).IsGUITool = True
        '<tn>
        '<name>Dmdiag</name>
        '<fullname>Disk Manager Diagnostics</fullname>
        '<cmd>Dmdiag</cmd>
        '<CL id="76">
        '</CL>
        '</tn>
        startingPos += 1
        ReDim Preserve thisCollection.Item(startingPos)
        thisCollection.Item(startingPos).DisplayName = "DM diagnostics"
        thisCollection.Item(startingPos).FullName = "Disk Manager Diagnostics"
        thisCollection.Item(startingPos).SyntaxPosition = globalNextSyntaxPosition_
        thisCollection.Item(startingPos).Switch = "Dmdiag"
        thisCollection.Item(startingPos).Index = startingPos
        thisCollection.Item(startingPos).IsCommandRoot = True
        thisCollection.Item(startingPos).SubCommandsCollection = DmDiag.InitializeDmDiagData
        '<tn>
        '<name>Format</name>
        '<fullname>Format a disk to accept Windows files</fullname>
        '<cmd>Format</cmd>
        '<CL id="72">
        '</CL>
        '</tn>
        startingPos += 1
        ReDim Preserve thisCollection.Item(startingPos)
        thisCollection.Item(startingPos).DisplayName = "Format"
        thisCollection.Item(startingPos).FullName = "Format a disk to accept Windows files"
        ' Format and several later entries store the literal 1 instead of the global. Because the
        ' global is one higher during this build, these match the entries that copy the global
        ' only when the global was 0 on entry.
        thisCollection.Item(startingPos).SyntaxPosition = 1
        thisCollection.Item(startingPos).Switch = "Format"
        thisCollection.Item(startingPos).Index = startingPos
        thisCollection.Item(startingPos).IsCommandRoot = True
        thisCollection.Item(startingPos).SubCommandsCollection = Format.InitializeFormatData
        '<tn>
        '<name>Fsutil</name>
        '<fullname>File System Utility</fullname>
        '<text>Perform tasks that are related to file allocation table (FAT) and NTFS file systems, such as managing reparse points, managing sparse files, or dismounting a volume</text>
        '<cmd>Fsutil</cmd>
        '<CL id="56">
        '</CL>
        '</tn>
        startingPos += 1
        ReDim Preserve thisCollection.Item(startingPos)
        thisCollection.Item(startingPos).DisplayName = "FS utility"
        thisCollection.Item(startingPos).FullName = "File System Utility"
        thisCollection.Item(startingPos).Description = "Perform tasks that are related to file allocation table (FAT) and NTFS file systems, such as managing reparse points, managing sparse files, or dismounting a volume"
        thisCollection.Item(startingPos).SyntaxPosition = 1
        thisCollection.Item(startingPos).Switch = "Fsutil"
        thisCollection.Item(startingPos).Index = startingPos
        thisCollection.Item(startingPos).IsCommandRoot = True
        thisCollection.Item(startingPos).SubCommandsCollection = FSUtility.InitializeFSUtilityData
        '<tn>
        '<name>Health_chk</name>
        '<text> retrieve FRS-related state information that can be used to monitor or troubleshoot an FRS system</text>
        '<fullname>File Replication Service Health Check</fullname>
        '<cmd>Health_chk</cmd>
        '<CL id="21">
        '</CL>
        '</tn>
        startingPos += 1
        ReDim Preserve thisCollection.Item(startingPos)
        thisCollection.Item(startingPos).DisplayName = "Health chk"
        thisCollection.Item(startingPos).Description = " retrieve FRS-related state information that can be used to monitor or troubleshoot an FRS system"
        thisCollection.Item(startingPos).FullName = "File Replication Service Health Check"
        thisCollection.Item(startingPos).SyntaxPosition = globalNextSyntaxPosition_
        thisCollection.Item(startingPos).Switch = "Health_chk"
        thisCollection.Item(startingPos).Index = startingPos
        thisCollection.Item(startingPos).IsCommandRoot = True
        thisCollection.Item(startingPos).SubCommandsCollection = HealthChk.InitializeHealthChkData
        '<tn>
        '<name>Iologsum</name>
        '<fullname>File Replication Service Inbound and Outbound Logs Summary Report Tool</fullname>
        '<cmd>Iologsum</cmd>
        '<CL id="89">
        '</CL>
        '</tn>
        startingPos += 1
        ReDim Preserve thisCollection.Item(startingPos)
        thisCollection.Item(startingPos).DisplayName = "IO log sum"
        thisCollection.Item(startingPos).FullName = "File Replication Service Inbound and Outbound Logs Summary Report Tool"
        thisCollection.Item(startingPos).SyntaxPosition = globalNextSyntaxPosition_
        thisCollection.Item(startingPos).Switch = "Iologsum"
        thisCollection.Item(startingPos).Index = startingPos
        thisCollection.Item(startingPos).SubCommandsCollection = IOLogSum.InitializeIOLogSumData
        '<tn>
        '<name>Label volume</name>
        '<fullname>Create, change, or delete the volume label (name) of a disk</fullname>
        '<cmd>Label</cmd>
        '<CL id="73">
        '</CL>
        '</tn>
        startingPos += 1
        ReDim Preserve thisCollection.Item(startingPos)
        thisCollection.Item(startingPos).DisplayName = "Label volume"
        thisCollection.Item(startingPos).Description = "Create, change, or delete the volume label (name) of a disk"
        thisCollection.Item(startingPos).SyntaxPosition = 1
        thisCollection.Item(startingPos).Switch = "Label"
        thisCollection.Item(startingPos).Index = startingPos
        thisCollection.Item(startingPos).IsCommandRoot = True
        thisCollection.Item(startingPos).ExecuteOnDBLClick = True
        thisCollection.Item(startingPos).SubCommandsCollection = Label.InitializeLabelData
        '<tn>
        '<name>Mount volume</name>
        '<fullname>Create, delete, or list a volume mount point</fullname>
        '<cmd>Mountvol</cmd>
        '<CL id="22">
        '</CL>
        '</tn>
        startingPos += 1
        ReDim Preserve thisCollection.Item(startingPos)
        thisCollection.Item(startingPos).DisplayName = "Mount volume"
        thisCollection.Item(startingPos).Description = "Create, delete, or list a volume mount point"
        thisCollection.Item(startingPos).SyntaxPosition = 1
        thisCollection.Item(startingPos).Switch = "Mountvol"
        thisCollection.Item(startingPos).Index = startingPos
        thisCollection.Item(startingPos).IsCommandRoot = True
        thisCollection.Item(startingPos).SubCommandsCollection = MountVolume.InitializeMountVolumeData
        '<tn>
        '<name>Ntbackup</name>
        '<fullname>Backup files and folders</fullname>
        '<UnSupportedOSString>WindowsVistaAllEditions</UnSupportedOSString>
        '<cmd>Ntbackup</cmd>
        '<CL id="81">
        '</CL>
        '</tn>
        startingPos += 1
        ReDim Preserve thisCollection.Item(startingPos)
        thisCollection.Item(startingPos).DisplayName = "NT backup"
        thisCollection.Item(startingPos).Description = "Backup files and folders"
        thisCollection.Item(startingPos).SyntaxPosition = 1
        thisCollection.Item(startingPos).Switch = "Ntbackup"
        ' Only this entry and the WB admin entry carry an unsupported-system key. Every other
        ' entry leaves UnSupportedOSString unset.
        thisCollection.Item(startingPos).UnSupportedOSString = osKeyStringS_.WindowsVistaAllEditions
        thisCollection.Item(startingPos).Index = startingPos
        thisCollection.Item(startingPos).IsCommandRoot = True
        thisCollection.Item(startingPos).SubCommandsCollection = NTBackup_Declarations.InitializeNTBackupData
        '<tn>
        '<name>Ntmsmgr.msc</name>
        '<fullname>Removable Storage Management Console</fullname>
        '<text>Catalog removable media and manage automated libraries</text>
        '<cmd>Ntmsmgr.msc</cmd>
        '</tn>
        startingPos += 1
        ReDim Preserve thisCollection.Item(startingPos)
        thisCollection.Item(startingPos).DisplayName = "Remov storage"
        thisCollection.Item(startingPos).FullName = "Removable Storage Management Console"
        thisCollection.Item(startingPos).Description = "Catalog removable media and manage automated libraries"
        thisCollection.Item(startingPos).SyntaxPosition = 1
        thisCollection.Item(startingPos).Switch = "Ntmsmgr.msc"
        thisCollection.Item(startingPos).ExecuteOnDBLClick = True
        thisCollection.Item(startingPos).Index = startingPos
        thisCollection.Item(startingPos).IsCommandRoot = True
        thisCollection.Item(startingPos).IsGUITool = True
        '<tn>
        '<name>GUI tool RSA admin</name>
        '<PN/>
        '<fullname>Remote Storage Management Console</fullname>
        '<text>Set Remote Storage system-wide feature options. View information about Remote Storage activity. Recover from media disasters. Create and submit jobs.</text>
        '<cmd>Rsadmin.msc</cmd>
        '</tn>
        startingPos += 1
        ReDim Preserve thisCollection.Item(startingPos)
        thisCollection.Item(startingPos).DisplayName = "RSA admin" 'orig name was "GUI tool RSA Admin"
        thisCollection.Item(startingPos).FullName = "Remote Storage Management Console"
        thisCollection.Item(startingPos).Description = "Set Remote Storage system-wide feature options. View information about Remote Storage activity. Recover from media disasters. Create and submit jobs."
        thisCollection.Item(startingPos).SyntaxPosition = 1
        thisCollection.Item(startingPos).Switch = "Rsadmin.msc"
        thisCollection.Item(startingPos).ExecuteOnDBLClick = True
        thisCollection.Item(startingPos).Index = startingPos
        thisCollection.Item(startingPos).IsCommandRoot = True
        thisCollection.Item(startingPos).IsGUITool = True
        '<tn>
        '<name>Rsdiag</name>
        '<PN/>
        '<fullname>Remote Storage Diagnostic Utility</fullname>
        '<text>Examine Remote Storage (HSM) databases and display diagnostic information about migration jobs, managed volumes, and physical media, as well as other Remote Storage information useful for system analysis</text>
        '<cmd>Rsdiag</cmd>
        '<CL id="77">
        '</CL>
        '</tn>
        startingPos += 1
        ReDim Preserve thisCollection.Item(startingPos)
        thisCollection.Item(startingPos).DisplayName = "RS diagnostics"
        thisCollection.Item(startingPos).FullName = "Remote Storage Diagnostic Utility"
        thisCollection.Item(startingPos).Description = "Examine Remote Storage (HSM) databases and display diagnostic information about migration jobs, managed volumes, and physical media, as well as other Remote Storage information useful for system analysis"
        thisCollection.Item(startingPos).SyntaxPosition = 1
        thisCollection.Item(startingPos).Switch = "Rsdiag"
        thisCollection.Item(startingPos).Index = startingPos
        thisCollection.Item(startingPos).IsCommandRoot = True
        thisCollection.Item(startingPos).IsProCommand = True
        thisCollection.Item(startingPos).SubCommandsCollection = RSDiag.InitializeRSDiagData
        '<tn>
        '<name>Rsdir</name>
        '<fullname>Remote Storage File Analysis Utility</fullname>
        '<cmd>Rsdir</cmd>
        '<CL id="74">
        '</CL>
        '</tn>
        startingPos += 1
        ReDim Preserve thisCollection.Item(startingPos)
        thisCollection.Item(startingPos).DisplayName = "RS dir"
        thisCollection.Item(startingPos).FullName = "Remote Storage File Analysis Utility"
        thisCollection.Item(startingPos).SyntaxPosition = 1
        thisCollection.Item(startingPos).Switch = "Rsdir"
        thisCollection.Item(startingPos).Index = startingPos
        thisCollection.Item(startingPos).IsCommandRoot = True
        thisCollection.Item(startingPos).ExecuteOnDBLClick = True
        thisCollection.Item(startingPos).SubCommandsCollection = RSDir.InitializeRSDirData
        '<tn>
        '<name>Rsm</name>
        '<fullname>Removable Storage Media Manager</fullname>
        '<text>manage online libraries (such as changers and jukeboxes) and track removable tapes and disks</text>
        '<cmd>Rsm</cmd>
        '<CL id="78">
        '</CL>
        '</tn>
        startingPos += 1
        ReDim Preserve thisCollection.Item(startingPos)
        thisCollection.Item(startingPos).DisplayName = "RSM"
        thisCollection.Item(startingPos).FullName = "Removable Storage Media Manager"
        thisCollection.Item(startingPos).Description = "manage online libraries (such as changers and jukeboxes) and track removable tapes and disks"
        thisCollection.Item(startingPos).SyntaxPosition = 1
        thisCollection.Item(startingPos).Switch = "Rsm"
        thisCollection.Item(startingPos).Index = startingPos
        thisCollection.Item(startingPos).IsCommandRoot = True
        thisCollection.Item(startingPos).IsProCommand = True
        thisCollection.Item(startingPos).SubCommandsCollection = RSM.InitializeRSMData
        '<tn>
        '<name>Ntmsoprq.msc</name>
        '<fullname>Removable Storage Operator Requests Management Console</fullname>
        '<cmd>Ntmsoprq.msc</cmd>
        '</tn>
        startingPos += 1
        ReDim Preserve thisCollection.Item(startingPos)
        thisCollection.Item(startingPos).DisplayName = "RS op request"
        thisCollection.Item(startingPos).FullName = "Removable Storage Operator Requests Management Console"
        thisCollection.Item(startingPos).SyntaxPosition = globalNextSyntaxPosition_
        thisCollection.Item(startingPos).Switch = "Ntmsoprq.msc"
        thisCollection.Item(startingPos).ExecuteOnDBLClick = True
        thisCollection.Item(startingPos).Index = startingPos
        thisCollection.Item(startingPos).IsCommandRoot = True
        thisCollection.Item(startingPos).IsGUITool = True
        '<tn>
        '<PN/>
        '<name>Rss</name>
        '<fullname>Remote Storage Command-Line Manager</fullname>
        '<cmd>Rss</cmd>
        '</tn>
        startingPos += 1
        ReDim Preserve thisCollection.Item(startingPos)
        thisCollection.Item(startingPos).DisplayName = "RSS"
        thisCollection.Item(startingPos).FullName = "Remote Storage Command-Line Manager"
        thisCollection.Item(startingPos).SyntaxPosition = 1
        thisCollection.Item(startingPos).Switch = "Rss"
        thisCollection.Item(startingPos).Index = startingPos
        thisCollection.Item(startingPos).IsCommandRoot = True
        thisCollection.Item(startingPos).IsProCommand = True
        thisCollection.Item(startingPos).SubCommandsCollection = RSS.InitializeRSSData
        ' Count is written here while startingPos is 32, giving 33, yet nine more entries follow.
        ' The Count assignment after the last entry overwrites it with 42, so only that final one
        ' decides the reported size.
        thisCollection.Count = startingPos + 1
        '<tn>
        '<name>Remote storage Setup wizard</name>
        '<PN/>
        '<fullname>Remote Storage Setup Wizard</fullname>
        '<cmd>Rsadmin.msc</cmd>
        '</tn>
        startingPos += 1
        ReDim Preserve thisCollection.Item(startingPos)
        thisCollection.Item(startingPos).DisplayName = "RS setup wiz"
        thisCollection.Item(startingPos).FullName = "Remote Storage Setup Wizard"
        thisCollection.Item(startingPos).SyntaxPosition = globalNextSyntaxPosition_
        ' This is the same console as the RSA admin entry, so Switch values are not unique in this
        ' list. A lookup by Switch alone can't tell these two entries apart.
        thisCollection.Item(startingPos).Switch = "Rsadmin.msc"
        thisCollection.Item(startingPos).ExecuteOnDBLClick = True
        thisCollection.Item(startingPos).Index = startingPos
        thisCollection.Item(startingPos).IsCommandRoot = True
        thisCollection.Item(startingPos).IsGUITool = True
        '<tn>
        '<name>Subst</name>
        '<fullname>Associate Path with Drive Letter</fullname>
        '<cmd>Subst</cmd>
        '<CL id="57">
        '</CL>
        '</tn>
        startingPos += 1
        ReDim Preserve thisCollection.Item(startingPos)
        thisCollection.Item(startingPos).DisplayName = "Substitute"
        thisCollection.Item(startingPos).FullName = "Associate Path with Drive Letter"
        thisCollection.Item(startingPos).SyntaxPosition = 1
        thisCollection.Item(startingPos).Switch = "Subst"
        thisCollection.Item(startingPos).Index = startingPos
        thisCollection.Item(startingPos).IsCommandRoot = True
        thisCollection.Item(startingPos).SubCommandsCollection = Substitute.InitializeSubstituteData
        '<tn>
        '<name>Topchk</name>
        '<fullname>Distributed File System and SYSVOL Replication Topology Analysis Tool</fullname>
        '<cmd>Topchk</cmd>
        '<CL id="54">
        '</CL>
        '</tn>
        startingPos += 1
        ReDim Preserve thisCollection.Item(startingPos)
        thisCollection.Item(startingPos).DisplayName = "Top chk"
        thisCollection.Item(startingPos).FullName = "Distributed File System and SYSVOL Replication Topology Analysis Tool"
        thisCollection.Item(startingPos).SyntaxPosition = 1
        thisCollection.Item(startingPos).Switch = "Topchk"
        thisCollection.Item(startingPos).Index = startingPos
        thisCollection.Item(startingPos).IsCommandRoot = True
        thisCollection.Item(startingPos).SubCommandsCollection = TopChk.InitializeTopChkData
        '<tn>
        '<name>Volume label</name>
        '<fullname>Display the disk volume label and serial number, if they exist</fullname>
        '<cmd>Vol</cmd>
        '<CL id="59">
        '</CL>
        '</tn>
        startingPos += 1
        ReDim Preserve thisCollection.Item(startingPos)
        thisCollection.Item(startingPos).DisplayName = "Volume label"
        thisCollection.Item(startingPos).Description = "Display the disk volume label and serial number, if they exist"
        thisCollection.Item(startingPos).SyntaxPosition = 1
        thisCollection.Item(startingPos).Switch = "Vol"
        thisCollection.Item(startingPos).Index = startingPos
        thisCollection.Item(startingPos).IsCommandRoot = True
        thisCollection.Item(startingPos).ExecuteOnDBLClick = True
        thisCollection.Item(startingPos).SubCommandsCollection = VolumeLabel.InitializeVolumeLabelData
        '<tn>
        '<name>Vssadmin pro</name>
        '<fullname>Volume Shadow Service Administration Tool</fullname>
        '<text>Display current volume shadow copy backups and all installed shadow copy writers and providers</text>
        '<PN/>
        '<cmd>Vssadmin</cmd>
        '<CL id="88">
        '</CL>
        '</tn>
        startingPos += 1
        ReDim Preserve thisCollection.Item(startingPos)
        thisCollection.Item(startingPos).DisplayName = "VSS admin"
        thisCollection.Item(startingPos).FullName = "Volume Shadow Service Administration Tool"
        thisCollection.Item(startingPos).Description = "Display current volume shadow copy backups and all installed shadow copy writers and providers"
        thisCollection.Item(startingPos).SyntaxPosition = 1
        thisCollection.Item(startingPos).Switch = "Vssadmin"
        thisCollection.Item(startingPos).Index = startingPos
        thisCollection.Item(startingPos).IsCommandRoot = True
        thisCollection.Item(startingPos).IsProCommand = True
        thisCollection.Item(startingPos).SubCommandsCollection = VSSAdmin.InitializeVSSAdminData
        '<tn>
        '<PN/>
        '<name>append</name>
        '<fullname>open data files in specified directories as if they were in the current directory</fullname>
        '<cmd>Append</cmd>
        '<CL id="75">
        '</CL>
        '</tn>
        startingPos += 1
        ReDim Preserve thisCollection.Item(startingPos)
        thisCollection.Item(startingPos).DisplayName = "append"
        thisCollection.Item(startingPos).FullName = "open data files in specified directories as if they were in the current directory"
        thisCollection.Item(startingPos).SyntaxPosition = globalNextSyntaxPosition_
        thisCollection.Item(startingPos).Switch = "Append"
        thisCollection.Item(startingPos).Index = startingPos
        thisCollection.Item(startingPos).IsCommandRoot = True
        thisCollection.Item(startingPos).ExecuteOnDBLClick = True
        thisCollection.Item(startingPos).SubCommandsCollection = Append.InitializeAppendData
        '<tn>
        '<PN/>
        '<name>Disk RAID</name>
        '<fullname>configure and manage redundant array of independent (or inexpensive) disks (RAID) storage subsystems</fullname>
        '<CL id="108">
        '</CL>
        '</tn>
        startingPos += 1
        globalNextSyntaxPosition_ = 1
        ReDim Preserve thisCollection.Item(startingPos)
        thisCollection.Item(startingPos).DisplayName = "Disk RAID"
        thisCollection.Item(startingPos).FullName = "configure and manage redundant array of independent (or inexpensive) disks (RAID) storage subsystems"
        thisCollection.Item(startingPos).SyntaxPosition = globalNextSyntaxPosition_
        thisCollection.Item(startingPos).Index = startingPos
        thisCollection.Item(startingPos).IsCommandRoot = True
        thisCollection.Item(startingPos).IsProCommand = True
        thisCollection.Item(startingPos).SubCommandsCollection = DiskRAID.InitializeDiskRAIDData
        '<tn>
        '<name>Disk shadow</name>
        '<fullname>manage Volume Shadow Copy Service (VSS)</fullname>
        '<CL id="58">
        '</CL>
        '</tn>
        startingPos += 1
        globalNextSyntaxPosition_ = 1
        ReDim Preserve thisCollection.Item(startingPos)
        thisCollection.Item(startingPos).DisplayName = "Disk shadow"
        thisCollection.Item(startingPos).FullName = "manage Volume Shadow Copy Service (VSS)"
        thisCollection.Item(startingPos).SyntaxPosition = globalNextSyntaxPosition_
        thisCollection.Item(startingPos).Index = startingPos
        thisCollection.Item(startingPos).IsCommandRoot = True
        thisCollection.Item(startingPos).SubCommandsCollection = DiskShadow.InitializeDiskShadowData
        '<tn>
        '<PN/>
        '<name>Wbadmin</name>
        '<fullname>windows backup administrative tool - back up and restore your operating system, volumes, files, folders, and applications </fullname>
        '<UnSupOS id="3">
        '</UnSupOS>
        '<cmd>Wbadmin</cmd>
        '<CL id="84">
        '</CL>
        '</tn>
        startingPos += 1
        globalNextSyntaxPosition_ = 1
        ReDim Preserve thisCollection.Item(startingPos)
        thisCollection.Item(startingPos).DisplayName = "WB admin"
        thisCollection.Item(startingPos).FullName = "windows backup administrative tool - back up and restore your operating system, volumes, files, folders, and applications "
        thisCollection.Item(startingPos).SyntaxPosition = globalNextSyntaxPosition_
        thisCollection.Item(startingPos).Switch = "Wbadmin"
        thisCollection.Item(startingPos).UnSupportedOSString = osKeyStringS_.WindowsXP_WindowsServer2003
        thisCollection.Item(startingPos).Index = startingPos
        thisCollection.Item(startingPos).IsCommandRoot = True
        thisCollection.Item(startingPos).IsProCommand = True
        thisCollection.Item(startingPos).SubCommandsCollection = WBAdmin.InitializeWbAdminData
        ' Count is kept apart from the array, so it must be written after the last ReDim. The last
        ' index is 41, so Count becomes 42. An entry appended below this line would sit in the
        ' array but fall outside Count.
        thisCollection.Count = startingPos + 1
        ' This undoes the increment made on entry, so the two must stay paired. It must also come
        ' after the last sub-command builder has run, or that builder would see a different value
        ' than the entries above it.
        globalNextSyntaxPosition_ -= 1


        ' By here the global is one below what WB admin left (1 when entered at 0), and the
        ' collection holds 42 entries at indexes 0 to 41.
        Return thisCollection
    End Function


End Module
