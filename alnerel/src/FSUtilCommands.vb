' Builds the static menu tree a command-builder interface uses to put together fsutil "fsinfo" and
' "file" command lines, plus standalone argument sets for "hardlink create" and the "objectid"
' actions. The two menu-level functions, InitializeFSUtilFileSystemInfoData and
' InitializeFSUtilFileData, list the subcommand switches and call the leaf functions at once to
' attach each argument set as that entry's SubCommandsCollection, so building a parent builds its
' whole branch. Every leaf set places its arguments at syntax positions 4 and up, then a Help
' entry at the next free position. In each collection, Count must equal the ReDim upper bound plus
' one, and each entry's Index must equal its array slot.
Option Strict On
Option Explicit On

Module FSUtil_FileSystemInfo
    ''' <summary>
    ''' Returns the menu for the fsinfo branch. Only "Drives" takes no arguments. The other four
    ''' entries each point to a two-entry set: a folder-browsable volume or path, then Help.
    ''' </summary>
    Public Function InitializeFSUtilFileSystemInfoData() As MyCommandItemCollection
        ' The With block writes straight into the function's implicit return variable, and that
        ' value is returned when the function ends. No separate local is created or copied.
        With InitializeFSUtilFileSystemInfoData
            ' ReDim gives an upper bound, so .Item(4) makes five slots, 0 to 4. That is why Count
            ' is 5; the two values must be kept in step when an entry is added or removed.
            ReDim .Item(4)
            .Count = 5
            ' True at this menu level because the user picks one subcommand, so only the chosen
            ' entry's data feeds the command. Every leaf argument set below sets this to False, so
            ' all of its fields are gathered.
            .ExtractDataOfSelectedItemOnly = True
            ' -1 lies outside the valid range 0 to Count-1, so no entry starts out selected.
            .CurrentlySelectedItemIndex = -1
            '***************************************************************************
            ' INITIALIZE DRIVES...
            '***************************************************************************
            .Item(0).DisplayName = "Drives"
            .Item(0).Description = "List all drives in the computer"
            ' The switch is the literal token written into the command line for this choice, for
            ' example "fsinfo drives".
            .Item(0).Switch = "drives"
            ' Every subcommand entry in this file sits at position 3. Their arguments start at 4,
            ' and this code never fills positions 1 and 2.
            .Item(0).SyntaxPosition = 3
            .Item(0).Index = 0
            ' Drives is the only fsinfo entry marked as a leaf with no SubCommandsCollection,
            ' since it takes no volume argument. Double-clicking it can therefore run the command
            ' directly instead of opening an argument form.
            .Item(0).ExecuteOnDBLClick = True
            .Item(0).IsLeaf = True


            '***************************************************************************
            ' INITIALIZE DRIVETYPE...
            '***************************************************************************
            .Item(1).DisplayName = "Drive type"
            .Item(1).Description = "Query a drive and list its type, for example CD-ROM drive"
            .Item(1).Switch = "drivetype"
            .Item(1).SyntaxPosition = 3
            .Item(1).Index = 1
            ' The call runs now rather than on selection, so the drive-type argument set is built
            ' along with this menu. Each call returns a fresh collection, and no instance is
            ' shared between entries.
            .Item(1).SubCommandsCollection = FSUtil_FileSystemInfo_DriveType.InitializeFSUtilFileSystemInfoDriveTypeData

            '***************************************************************************
            ' INITIALIZE VOLUMEINFO...
            '***************************************************************************
            .Item(2).DisplayName = "Volume info"
            .Item(2).Description = "List information for the specified volume, such as the file system, and whether the volume supports case-sensitive file names, unicode in file names, or disk quotas"
            .Item(2).Switch = "volumeinfo"
            .Item(2).SyntaxPosition = 3
            .Item(2).Index = 2
            .Item(2).SubCommandsCollection = FSUtil_FileSystemInfo_VolumeInfo.InitializeFSUtilFileSystemInfoVolumeInfoData

            '***************************************************************************
            ' INITIALIZE NTFSINFO...
            '***************************************************************************
            .Item(3).DisplayName = "NTFS info"
            .Item(3).Description = "List NTFS specific volume information for the specified volume, such as the number of sectors, total clusters, free clusters, and the start and end of the master file table (MFT) Zone"
            .Item(3).Switch = "ntfsinfo"
            .Item(3).SyntaxPosition = 3
            .Item(3).Index = 3
            .Item(3).SubCommandsCollection = FSUtil_FileSystemInfo_NTFSInfo.InitializeFSUtilFileSystemInfoNTFSInfoData

            '***************************************************************************
            ' INITIALIZE STATISTICS...
            '***************************************************************************
            .Item(4).DisplayName = "Statistics"
            .Item(4).Description = "List file system statistics for the specified volume, such as metadata, log file, and master file table (MFT) reads and writes"
            .Item(4).Switch = "statistics"
            .Item(4).SyntaxPosition = 3
            .Item(4).Index = 4
            .Item(4).SubCommandsCollection = FSUtil_FileSystemInfo_Statistics.InitializeFSUtilFileSystemInfoStatisticsData

        End With
    End Function
End Module
Module FSUtil_FileSystemInfo_VolumeInfo
    ''' <summary>
    ''' Builds the argument set for "fsinfo volumeinfo": one required volume or path, then Help. The
    ''' same layout is used by the NTFS info, drive type and statistics sets below.
    ''' </summary>
    Public Function InitializeFSUtilFileSystemInfoVolumeInfoData() As MyCommandItemCollection
        With InitializeFSUtilFileSystemInfoVolumeInfoData
            ' Count is set here before ReDim, while the menu builders do it the other way round.
            ' The order does not matter, as long as Count ends up equal to the upper bound plus
            ' one, here 1 + 1 = 2.
            .Count = 2
            ReDim .Item(1)
            .ExtractDataOfSelectedItemOnly = False
            ' Marks this collection as the last level of its branch. Nothing in it has a
            ' SubCommandsCollection, only input fields and Help.
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            '***************************************************************************
            ' PATH NAME...
            '***************************************************************************
            .Item(0).Index = 0
            .Item(0).DisplayName = "Volume/Path Name"
            ' Volumes and paths are browsed as folders, while typed text is still accepted through
            ' the TextBox below.
            .Item(0).BrowseDialogType = BrowseDialogTypeStruct.Folder
            .Item(0).InputControlType = InputControlTypeEnum.TextBox
            ' Paths may contain spaces, so the value is set to be quoted when the command is
            ' assembled. Numeric fields later in the file, such as Length and Offset, leave
            ' AutoQuote unset.
            .Item(0).AutoQuote = True
            ' A required field must have a value before the command can be complete. Help never
            ' sets this flag.
            .Item(0).IsRequired = True
            ' Argument fields share the group-1 background color. Help entries use the separate
            ' help color, so the two kinds stay visually apart.
            .Item(0).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' The first argument goes right after the position-3 subcommand switch. Trace for
            ' "fsinfo volumeinfo": position 3 is "volumeinfo" and position 4 is the typed path.
            ' Help then takes position 5.
            .Item(0).SyntaxPosition = 4

            '***************************************************************************
            ' ADD HELP INDICATOR LAST...
            '***************************************************************************
            .Item(1).Index = 1
            .Item(1).DisplayName = "Help"
            ' Help has no switch text of its own. IsHelpItem is what tells it apart from the
            ' argument fields.
            .Item(1).Switch = vbNullString
            .Item(1).ExecuteOnDBLClick = True
            .Item(1).PermanentBgColor = globalHelpItemBackgroundColoR_
            .Item(1).IsHelpItem = True
            ' Help always gets the position one past the last argument. Any new argument must go
            ' before it, and its position must be bumped along with it.
            .Item(1).SyntaxPosition = 5
        End With
    End Function
End Module
Module FSUtil_FileSystemInfo_NTFSInfo
    ''' <summary>
    ''' Argument set for "fsinfo ntfsinfo", laid out exactly like the volumeinfo set: a required
    ''' folder-browsable path at position 4 and Help at 5.
    ''' </summary>
    Public Function InitializeFSUtilFileSystemInfoNTFSInfoData() As MyCommandItemCollection
        With InitializeFSUtilFileSystemInfoNTFSInfoData
            .Count = 2
            ReDim .Item(1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            '***************************************************************************
            ' PATH NAME...
            '***************************************************************************
            .Item(0).Index = 0
            .Item(0).DisplayName = "Volume/Path Name"
            .Item(0).BrowseDialogType = BrowseDialogTypeStruct.Folder
            .Item(0).InputControlType = InputControlTypeEnum.TextBox
            .Item(0).AutoQuote = True
            .Item(0).IsRequired = True
            .Item(0).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(0).SyntaxPosition = 4

            '***************************************************************************
            ' ADD HELP INDICATOR LAST...
            '***************************************************************************
            .Item(1).Index = 1
            .Item(1).DisplayName = "Help"
            .Item(1).Switch = vbNullString
            .Item(1).ExecuteOnDBLClick = True
            .Item(1).PermanentBgColor = globalHelpItemBackgroundColoR_
            .Item(1).IsHelpItem = True
            .Item(1).SyntaxPosition = 5
        End With
    End Function
End Module
Module FSUtil_FileSystemInfo_DriveType
    ''' <summary>
    ''' Argument set for "fsinfo drivetype": one required, quoted volume or path at position 4, then
    ''' Help at 5.
    ''' </summary>
    Public Function InitializeFSUtilFileSystemInfoDriveTypeData() As MyCommandItemCollection
        With InitializeFSUtilFileSystemInfoDriveTypeData
            .Count = 2
            ReDim .Item(1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            '***************************************************************************
            ' PATH NAME...
            '***************************************************************************
            .Item(0).Index = 0
            .Item(0).DisplayName = "Volume/Path Name"
            .Item(0).BrowseDialogType = BrowseDialogTypeStruct.Folder
            .Item(0).InputControlType = InputControlTypeEnum.TextBox
            .Item(0).AutoQuote = True
            .Item(0).IsRequired = True
            .Item(0).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(0).SyntaxPosition = 4

            '***************************************************************************
            ' ADD HELP INDICATOR LAST...
            '***************************************************************************
            .Item(1).Index = 1
            .Item(1).DisplayName = "Help"
            .Item(1).Switch = vbNullString
            .Item(1).ExecuteOnDBLClick = True
            .Item(1).PermanentBgColor = globalHelpItemBackgroundColoR_
            .Item(1).IsHelpItem = True
            .Item(1).SyntaxPosition = 5
        End With
    End Function
End Module
Module FSUtil_FileSystemInfo_Statistics
    ''' <summary>
    ''' Argument set for "fsinfo statistics", built the same way as the other three volume-based
    ''' sets: a path at 4 and Help at 5.
    ''' </summary>
    Public Function InitializeFSUtilFileSystemInfoStatisticsData() As MyCommandItemCollection
        With InitializeFSUtilFileSystemInfoStatisticsData
            .Count = 2
            ReDim .Item(1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            '***************************************************************************
            ' PATH NAME...
            '***************************************************************************
            .Item(0).Index = 0
            .Item(0).DisplayName = "Volume/Path Name"
            .Item(0).BrowseDialogType = BrowseDialogTypeStruct.Folder
            .Item(0).InputControlType = InputControlTypeEnum.TextBox
            .Item(0).AutoQuote = True
            .Item(0).IsRequired = True
            .Item(0).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(0).SyntaxPosition = 4

            '***************************************************************************
            ' ADD HELP INDICATOR LAST...
            '***************************************************************************
            .Item(1).Index = 1
            .Item(1).DisplayName = "Help"
            .Item(1).Switch = vbNullString
            .Item(1).ExecuteOnDBLClick = True
            .Item(1).PermanentBgColor = globalHelpItemBackgroundColoR_
            .Item(1).IsHelpItem = True
            .Item(1).SyntaxPosition = 5
        End With
    End Function
End Module

Module FSUtil_HardLinkCreate
    ''' <summary>
    ''' Argument set with two file paths and Help. The order of the positions decides the order of
    ''' the paths on the command line.
    ''' </summary>
    Public Function InitializeFSUtilHardLinkCreateData() As MyCommandItemCollection
        With InitializeFSUtilHardLinkCreateData
            .Count = 3
            ReDim .Item(2)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            '***************************************************************************
            ' ADD SOURCE....
            '***************************************************************************
            .Item(0).Index = 0
            ' The first argument, at position 4, is the new link name. It uses a save dialog
            ' because that file does not exist yet.
            .Item(0).DisplayName = "New File Name"
            .Item(0).BrowseDialogType = BrowseDialogTypeStruct.FileSave
            .Item(0).InputControlType = InputControlTypeEnum.TextBox
            .Item(0).AutoQuote = True
            .Item(0).IsRequired = True
            .Item(0).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(0).SyntaxPosition = 4

            '***************************************************************************
            ' ADD DEST....
            '***************************************************************************
            .Item(1).Index = 1
            ' The existing target file comes second, at position 5, and uses an open dialog.
            ' Swapping the two SyntaxPosition values would reverse the arguments in the built
            ' command.
            .Item(1).DisplayName = "Existing File Name"
            .Item(1).BrowseDialogType = BrowseDialogTypeStruct.FileOpen
            .Item(1).InputControlType = InputControlTypeEnum.TextBox
            .Item(1).AutoQuote = True
            .Item(1).IsRequired = True
            .Item(1).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(1).SyntaxPosition = 5

            '***************************************************************************
            ' ADD HELP INDICATOR LAST...
            '***************************************************************************
            .Item(2).Index = 2
            .Item(2).DisplayName = "Help"
            .Item(2).Switch = vbNullString
            .Item(2).ExecuteOnDBLClick = True
            .Item(2).PermanentBgColor = globalHelpItemBackgroundColoR_
            .Item(2).IsHelpItem = True
            ' With two arguments at 4 and 5, Help moves to 6. Count is 3 and the upper bound is 2.
            .Item(2).SyntaxPosition = 6
        End With
    End Function
End Module
Module FSUtil_ObjectID_Create
    ''' <summary>
    ''' Argument set for the object-ID create action: one existing file, picked with an open dialog,
    ''' at position 4, then Help at 5.
    ''' </summary>
    Public Function InitializeFSUtilObjectIDCreateData() As MyCommandItemCollection
        With InitializeFSUtilObjectIDCreateData
            .Count = 2
            ReDim .Item(1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            '***************************************************************************
            ' PATH NAME...
            '***************************************************************************
            .Item(0).Index = 0
            .Item(0).DisplayName = "File Name"
            .Item(0).BrowseDialogType = BrowseDialogTypeStruct.FileOpen
            .Item(0).InputControlType = InputControlTypeEnum.TextBox
            .Item(0).AutoQuote = True
            .Item(0).IsRequired = True
            .Item(0).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(0).SyntaxPosition = 4

            '***************************************************************************
            ' ADD HELP INDICATOR LAST...
            '***************************************************************************
            .Item(1).Index = 1
            .Item(1).DisplayName = "Help"
            .Item(1).Switch = vbNullString
            .Item(1).ExecuteOnDBLClick = True
            .Item(1).PermanentBgColor = globalHelpItemBackgroundColoR_
            .Item(1).IsHelpItem = True
            .Item(1).SyntaxPosition = 5
        End With
    End Function
End Module
Module FSUtil_ObjectID_Delete
    ''' <summary>
    ''' Argument set for the object-ID delete action. It has the same shape as create: a required,
    ''' quoted existing file name at 4 and Help at 5.
    ''' </summary>
    Public Function InitializeFSUtilObjectIDDeleteData() As MyCommandItemCollection
        With InitializeFSUtilObjectIDDeleteData
            .Count = 2
            ReDim .Item(1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            '***************************************************************************
            ' PATH NAME...
            '***************************************************************************
            .Item(0).Index = 0
            .Item(0).DisplayName = "File Name"
            .Item(0).BrowseDialogType = BrowseDialogTypeStruct.FileOpen
            .Item(0).InputControlType = InputControlTypeEnum.TextBox
            .Item(0).AutoQuote = True
            .Item(0).IsRequired = True
            .Item(0).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(0).SyntaxPosition = 4

            '***************************************************************************
            ' ADD HELP INDICATOR LAST...
            '***************************************************************************
            .Item(1).Index = 1
            .Item(1).DisplayName = "Help"
            .Item(1).Switch = vbNullString
            .Item(1).ExecuteOnDBLClick = True
            .Item(1).PermanentBgColor = globalHelpItemBackgroundColoR_
            .Item(1).IsHelpItem = True
            .Item(1).SyntaxPosition = 5
        End With
    End Function
End Module
Module FSUtil_ObjectID_Query
    ''' <summary>
    ''' Argument set for the object-ID query action: a required file name at 4 and Help at 5.
    ''' </summary>
    Public Function InitializeFSUtilObjectIDQueryData() As MyCommandItemCollection
        With InitializeFSUtilObjectIDQueryData
            .Count = 2
            ReDim .Item(1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            '***************************************************************************
            ' PATH NAME...
            '***************************************************************************
            .Item(0).Index = 0
            .Item(0).DisplayName = "File Name"
            .Item(0).BrowseDialogType = BrowseDialogTypeStruct.FileOpen
            .Item(0).InputControlType = InputControlTypeEnum.TextBox
            .Item(0).AutoQuote = True
            .Item(0).IsRequired = True
            .Item(0).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(0).SyntaxPosition = 4

            '***************************************************************************
            ' ADD HELP INDICATOR LAST...
            '***************************************************************************
            .Item(1).Index = 1
            .Item(1).DisplayName = "Help"
            .Item(1).Switch = vbNullString
            .Item(1).ExecuteOnDBLClick = True
            .Item(1).PermanentBgColor = globalHelpItemBackgroundColoR_
            .Item(1).IsHelpItem = True
            .Item(1).SyntaxPosition = 5
        End With
    End Function
End Module
Module FSUtil_File_CreateNew
    ''' <summary>
    ''' Argument set for "file createnew": the name of a file still to be made, then its length,
    ''' then Help.
    ''' </summary>
    Public Function InitializeFSUtilFileCreateNewData() As MyCommandItemCollection
        With InitializeFSUtilFileCreateNewData
            .Count = 3
            ReDim .Item(2)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            '***************************************************************************
            ' FILENAME....
            '***************************************************************************
            .Item(0).Index = 0
            .Item(0).DisplayName = "File Name"
            ' A save dialog is used because createnew names a file that is not there yet.
            .Item(0).BrowseDialogType = BrowseDialogTypeStruct.FileSave
            .Item(0).InputControlType = InputControlTypeEnum.TextBox
            .Item(0).AutoQuote = True
            .Item(0).IsRequired = True
            .Item(0).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(0).SyntaxPosition = 4

            '***************************************************************************
            ' LENGTH....
            '***************************************************************************
            .Item(1).Index = 1
            .Item(1).DisplayName = "Length"
            ' Length has no browse dialog and no AutoQuote, so the typed number goes into position
            ' 5 as entered, unquoted.
            .Item(1).InputControlType = InputControlTypeEnum.TextBox
            .Item(1).IsRequired = True
            .Item(1).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(1).SyntaxPosition = 5


            '***************************************************************************
            ' ADD HELP INDICATOR LAST...
            '***************************************************************************
            .Item(2).Index = 2
            .Item(2).DisplayName = "Help"
            .Item(2).Switch = vbNullString
            .Item(2).ExecuteOnDBLClick = True
            .Item(2).PermanentBgColor = globalHelpItemBackgroundColoR_
            .Item(2).IsHelpItem = True
            .Item(2).SyntaxPosition = 6
        End With
    End Function
End Module

Module FSUtil_File_FindBySID
    ''' <summary>
    ''' Argument set for "file findbysid": a user at position 4, then a directory at 5, then Help at
    ''' 6.
    ''' </summary>
    Public Function InitializeFSUtilFileFindBySIDData() As MyCommandItemCollection
        With InitializeFSUtilFileFindBySIDData
            .Count = 3
            ReDim .Item(2)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            '***************************************************************************
            ' USERNAME....
            '***************************************************************************
            .Item(0).Index = 0
            .Item(0).DisplayName = "User"
            ' The user is chosen with a Users browse dialog rather than a file dialog. It is still
            ' quoted because account names can contain spaces.
            .Item(0).BrowseDialogType = BrowseDialogTypeStruct.Users
            .Item(0).InputControlType = InputControlTypeEnum.TextBox
            .Item(0).AutoQuote = True
            .Item(0).IsRequired = True
            .Item(0).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(0).SyntaxPosition = 4

            '***************************************************************************
            ' DIRECTORY....
            '***************************************************************************
            .Item(1).Index = 1
            .Item(1).DisplayName = "Directory"
            ' The directory to search comes after the user, so position 5 follows position 4.
            .Item(1).BrowseDialogType = BrowseDialogTypeStruct.Folder
            .Item(1).InputControlType = InputControlTypeEnum.TextBox
            .Item(1).AutoQuote = True
            .Item(1).IsRequired = True
            .Item(1).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(1).SyntaxPosition = 5


            '***************************************************************************
            ' ADD HELP INDICATOR LAST...
            '***************************************************************************
            .Item(2).Index = 2
            .Item(2).DisplayName = "Help"
            .Item(2).Switch = vbNullString
            .Item(2).ExecuteOnDBLClick = True
            .Item(2).PermanentBgColor = globalHelpItemBackgroundColoR_
            .Item(2).IsHelpItem = True
            .Item(2).SyntaxPosition = 6
        End With
    End Function
End Module

Module FSUtil_File_QueryAllocRanges
    ''' <summary>
    ''' Argument set for "file queryallocranges". The offset and length come first, then the file
    ''' name, so the file is the last argument before Help at position 7.
    ''' </summary>
    Public Function InitializeFSUtilFileQueryAllocRangesData() As MyCommandItemCollection
        With InitializeFSUtilFileQueryAllocRangesData
            .Count = 4
            ReDim .Item(3)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            '***************************************************************************
            ' OFFSET....
            '***************************************************************************
            .Item(0).Index = 0
            .Item(0).DisplayName = "Offset"
            ' The switch ends with "=" and ConcatenateTextValueToPrevText is set, so the typed
            ' value is meant to join the switch text directly. For example, entering 0 gives
            ' "offset=0".
            .Item(0).Switch = "offset="
            .Item(0).InputControlType = InputControlTypeEnum.TextBox
            ' Both Offset and Length set this flag. The file name does not, so it remains a
            ' separate argument.
            .Item(0).ConcatenateTextValueToPrevText = True
            .Item(0).IsRequired = True
            .Item(0).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(0).SyntaxPosition = 4

            '***************************************************************************
            ' LENGTH....
            '***************************************************************************
            .Item(1).Index = 1
            .Item(1).DisplayName = "Length"
            ' Same pattern as Offset. Entering 4096 here gives "length=4096" at position 5, after
            ' the offset at 4.
            .Item(1).Switch = "length="
            .Item(1).InputControlType = InputControlTypeEnum.TextBox
            .Item(1).IsRequired = True
            .Item(1).ConcatenateTextValueToPrevText = True
            .Item(1).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(1).SyntaxPosition = 5

            '***************************************************************************
            ' FILENAME....
            '***************************************************************************
            .Item(2).Index = 2
            ' The file name takes position 6, after both offset and length. Help therefore sits at
            ' 7, and Count is 4 with upper bound 3.
            .Item(2).DisplayName = "File Name"
            .Item(2).BrowseDialogType = BrowseDialogTypeStruct.FileOpen
            .Item(2).InputControlType = InputControlTypeEnum.TextBox
            .Item(2).IsRequired = True
            .Item(2).AutoQuote = True
            .Item(2).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(2).SyntaxPosition = 6


            '***************************************************************************
            ' ADD HELP INDICATOR LAST...
            '***************************************************************************
            .Item(3).Index = 3
            .Item(3).DisplayName = "Help"
            .Item(3).Switch = vbNullString
            .Item(3).ExecuteOnDBLClick = True
            .Item(3).PermanentBgColor = globalHelpItemBackgroundColoR_
            .Item(3).IsHelpItem = True
            .Item(3).SyntaxPosition = 7
        End With
    End Function
End Module
Module FSUtil_File_SetShortName
    ''' <summary>
    ''' Argument set for "file setshortname": an existing file at position 4, the new short name at
    ''' 5, Help at 6.
    ''' </summary>
    Public Function InitializeFSUtilFileSetShortNameData() As MyCommandItemCollection
        With InitializeFSUtilFileSetShortNameData
            .Count = 3
            ReDim .Item(2)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            '***************************************************************************
            ' FILENAME....
            '***************************************************************************
            .Item(0).Index = 0
            .Item(0).DisplayName = "File Name"
            .Item(0).BrowseDialogType = BrowseDialogTypeStruct.FileOpen
            .Item(0).InputControlType = InputControlTypeEnum.TextBox
            .Item(0).AutoQuote = True
            .Item(0).IsRequired = True
            .Item(0).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(0).SyntaxPosition = 4

            '***************************************************************************
            ' Short Name....
            '***************************************************************************
            .Item(1).Index = 1
            .Item(1).DisplayName = "Short Name"
            ' The short name is plain text with no browse dialog and no AutoQuote, so the value is
            ' passed unquoted.
            .Item(1).InputControlType = InputControlTypeEnum.TextBox
            .Item(1).IsRequired = True
            .Item(1).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(1).SyntaxPosition = 5


            '***************************************************************************
            ' ADD HELP INDICATOR LAST...
            '***************************************************************************
            .Item(2).Index = 2
            .Item(2).DisplayName = "Help"
            .Item(2).Switch = vbNullString
            .Item(2).ExecuteOnDBLClick = True
            .Item(2).PermanentBgColor = globalHelpItemBackgroundColoR_
            .Item(2).IsHelpItem = True
            .Item(2).SyntaxPosition = 6
        End With
    End Function
End Module
Module FSUtil_File_SetValidData
    ''' <summary>
    ''' Argument set for "file setvaliddata": an existing file at 4, the data length at 5, Help at
    ''' 6.
    ''' </summary>
    Public Function InitializeFSUtilFileSetValidDataData() As MyCommandItemCollection
        With InitializeFSUtilFileSetValidDataData
            .Count = 3
            ReDim .Item(2)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            '***************************************************************************
            ' FILENAME....
            '***************************************************************************
            .Item(0).Index = 0
            .Item(0).DisplayName = "File Name"
            .Item(0).BrowseDialogType = BrowseDialogTypeStruct.FileOpen
            .Item(0).InputControlType = InputControlTypeEnum.TextBox
            .Item(0).AutoQuote = True
            .Item(0).IsRequired = True
            .Item(0).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(0).SyntaxPosition = 4

            '***************************************************************************
            ' DATA LENGTH....
            '***************************************************************************
            .Item(1).Index = 1
            ' The data length is a typed value with no dialog and no quoting, and it follows the
            ' file name.
            .Item(1).DisplayName = "Data Length"
            .Item(1).InputControlType = InputControlTypeEnum.TextBox
            .Item(1).IsRequired = True
            .Item(1).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(1).SyntaxPosition = 5


            '***************************************************************************
            ' ADD HELP INDICATOR LAST...
            '***************************************************************************
            .Item(2).Index = 2
            .Item(2).DisplayName = "Help"
            .Item(2).Switch = vbNullString
            .Item(2).ExecuteOnDBLClick = True
            .Item(2).PermanentBgColor = globalHelpItemBackgroundColoR_
            .Item(2).IsHelpItem = True
            .Item(2).SyntaxPosition = 6
        End With
    End Function
End Module
Module FSUtil_File_SetZeroData
    ''' <summary>
    ''' Argument set for "file setzerodata". It has the same four slots as queryallocranges:
    ''' "offset=" at 4, "length=" at 5, the file at 6 and Help at 7.
    ''' </summary>
    Public Function InitializeFSUtilFileSetZeroDataData() As MyCommandItemCollection
        With InitializeFSUtilFileSetZeroDataData
            .Count = 4
            ReDim .Item(3)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            '***************************************************************************
            ' OFFSET....
            '***************************************************************************
            .Item(0).Index = 0
            .Item(0).DisplayName = "Offset"
            ' As in queryallocranges, the value is meant to attach directly to "offset=" instead
            ' of standing as its own argument.
            .Item(0).Switch = "offset="
            .Item(0).InputControlType = InputControlTypeEnum.TextBox
            .Item(0).ConcatenateTextValueToPrevText = True
            .Item(0).IsRequired = True
            .Item(0).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(0).SyntaxPosition = 4

            '***************************************************************************
            ' LENGTH....
            '***************************************************************************
            .Item(1).Index = 1
            .Item(1).DisplayName = "Length"
            .Item(1).Switch = "length="
            .Item(1).InputControlType = InputControlTypeEnum.TextBox
            .Item(1).IsRequired = True
            .Item(1).ConcatenateTextValueToPrevText = True
            .Item(1).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(1).SyntaxPosition = 5

            '***************************************************************************
            ' FILENAME....
            '***************************************************************************
            .Item(2).Index = 2
            ' The quoted file name comes after both range values, so its position 6 must stay
            ' above the offset and length positions.
            .Item(2).DisplayName = "File Name"
            .Item(2).BrowseDialogType = BrowseDialogTypeStruct.FileOpen
            .Item(2).InputControlType = InputControlTypeEnum.TextBox
            .Item(2).IsRequired = True
            .Item(2).AutoQuote = True
            .Item(2).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(2).SyntaxPosition = 6

            '***************************************************************************
            ' ADD HELP INDICATOR LAST...
            '***************************************************************************
            .Item(3).Index = 3
            .Item(3).DisplayName = "Help"
            .Item(3).Switch = vbNullString
            .Item(3).ExecuteOnDBLClick = True
            .Item(3).PermanentBgColor = globalHelpItemBackgroundColoR_
            .Item(3).IsHelpItem = True
            .Item(3).SyntaxPosition = 7
        End With
    End Function
End Module
Module FSUtil_File
    ''' <summary>
    ''' Returns the menu for the "file" branch. Its six subcommand entries each build their argument
    ''' sets immediately through the leaf functions above.
    ''' </summary>
    Public Function InitializeFSUtilFileData() As MyCommandItemCollection
        With InitializeFSUtilFileData
            ' Upper bound 5 gives six slots, 0 to 5, matching Count = 6 on the next line.
            ReDim .Item(5)
            .Count = 6
            ' One file subcommand is chosen at a time, so only the selected entry's data is
            ' extracted, as in the fsinfo menu.
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1

            '***************************************************************************
            ' add create new
            '***************************************************************************
            .Item(0).DisplayName = "Create new"
            .Item(0).Description = "Create a file of the specified name and size, with content that consists of zeroes"
            .Item(0).Switch = "createnew"
            .Item(0).SyntaxPosition = 3
            .Item(0).Index = 0
            ' Every file subcommand sits at position 3 and owns its own argument set. None is a
            ' leaf, so each one opens its arguments instead of running on double-click.
            .Item(0).SubCommandsCollection = FSUtil_File_CreateNew.InitializeFSUtilFileCreateNewData

            '***************************************************************************
            ' add find by SID
            '***************************************************************************
            .Item(1).DisplayName = "Find by SID"
            .Item(1).Description = "Find files that belong to a specified user on NTFS volumes where Disk Quotas are enabled"
            .Item(1).Switch = "findbysid"
            .Item(1).SyntaxPosition = 3
            .Item(1).Index = 1
            .Item(1).SubCommandsCollection = FSUtil_File_FindBySID.InitializeFSUtilFileFindBySIDData

            '***************************************************************************
            ' add query alloc ranges
            '***************************************************************************
            .Item(2).DisplayName = "Query alloc ranges"
            .Item(2).Description = "Query the allocated ranges for a file on an NTFS volume. Useful for determining whether a file has sparse regions"
            .Item(2).Switch = "queryallocranges"
            .Item(2).SyntaxPosition = 3
            .Item(2).Index = 2
            .Item(2).SubCommandsCollection = FSUtil_File_QueryAllocRanges.InitializeFSUtilFileQueryAllocRangesData

            '***************************************************************************
            ' add set short name
            '***************************************************************************
            .Item(3).DisplayName = "Set short name"
            .Item(3).Description = "Set the short name (8.3 character-length file name) for a file on an NTFS volume"
            .Item(3).Switch = "setshortname"
            .Item(3).SyntaxPosition = 3
            .Item(3).Index = 3
            .Item(3).SubCommandsCollection = FSUtil_File_SetShortName.InitializeFSUtilFileSetShortNameData

            '***************************************************************************
            ' add set valid data
            '***************************************************************************
            .Item(4).DisplayName = "Set valid data"
            .Item(4).Description = "Set the valid data length for a file on an NTFS volume"
            .Item(4).Switch = "setvaliddata"
            .Item(4).SyntaxPosition = 3
            .Item(4).Index = 4
            .Item(4).SubCommandsCollection = FSUtil_File_SetValidData.InitializeFSUtilFileSetValidDataData

            '***************************************************************************
            ' add set zero data
            '***************************************************************************
            .Item(5).DisplayName = "Set zero data"
            .Item(5).Description = "Set a range (specified by Offset and Length) of the file to zeroes"
            .Item(5).Switch = "setzerodata"
            .Item(5).SyntaxPosition = 3
            .Item(5).Index = 5
            ' The last entry fills slot 5, the top of the ReDim range. A seventh subcommand would
            ' need ReDim .Item(6) and Count = 7.
            .Item(5).SubCommandsCollection = FSUtil_File_SetZeroData.InitializeFSUtilFileSetZeroDataData

        End With
    End Function
End Module
