Option Strict Off
Module NTDSUtility_FileMgmt_SetPathBackup
    ''' <summary>
    ''' Builds the single required folder field for the backup path command. The three SetPath
    ''' modules below build the same field and differ only in the function name.
    ''' </summary>
    Public Function InitializeNTDSUtilityFileMgmtSetPathBackupData() As MyCommandItemCollection
        With InitializeNTDSUtilityFileMgmtSetPathBackupData
            ' Count must be assigned before the ReDim, because the ReDim reads it. With 1, the
            ' upper bound is -1 + 1 = 0, so the array holds exactly one item.
            .Count = 1
            ReDim .Item(-1 + .Count)

            ' False here, while the menu collections set True. None of the items in this
            ' collection has a SubCommandsCollection.
            .ExtractDataOfSelectedItemOnly = False
            ' Marks the last level of the tree. Below this there are only input fields, no further
            ' menus.
            .isEndOfBranch = True
            ' -1 means nothing is selected yet. It lies outside the valid range of 0 to Count - 1.
            .CurrentlySelectedItemIndex = -1

            Dim i As Integer
            i = 0
            With .Item(i)
                'Stuff that impacts the looks of the list box

                .Index = 0

                .DisplayName = "Target Directory"
                .BrowseDialogType = BrowseDialogTypeStruct.Folder
                .InputControlType = InputControlTypeEnum.TextBox
                ' Folder paths are the only fields in this file with AutoQuote set. The Policy and
                ' Value fields leave it unset.
                .AutoQuote = True
                .IsRequired = True
                .PermanentBgColor = GlobalItemGroup_1_BackgroundColoR_
                ' This is a fixed position of 3, not taken from globalNextSyntaxPosition_. It stays
                ' the same however deep the calling menu sits.
                .SyntaxPosition = 3

            End With
        End With
    End Function
End Module
Module NTDSUtility_FileMgmt_SetPathDB
    ''' <summary>
    ''' Same single-field layout as the backup path module above.
    ''' </summary>
    Public Function InitializeNTDSUtilityFileMgmtSetPathDBData() As MyCommandItemCollection
        With InitializeNTDSUtilityFileMgmtSetPathDBData
            .Count = 1
            ReDim .Item(-1 + .Count)

            .ExtractDataOfSelectedItemOnly = False
            .isEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim i As Integer
            i = 0
            With .Item(i)
                'Stuff that impacts the looks of the list box

                .Index = 0

                .DisplayName = "Target Directory"
                .BrowseDialogType = BrowseDialogTypeStruct.Folder
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .IsRequired = True
                .PermanentBgColor = GlobalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 3

            End With
        End With
    End Function
End Module
Module NTDSUtility_FileMgmt_SetPathLogs
    ''' <summary>
    ''' Same single-field layout as the backup path module above.
    ''' </summary>
    Public Function InitializeNTDSUtilityFileMgmtSetPathLogsData() As MyCommandItemCollection
        With InitializeNTDSUtilityFileMgmtSetPathLogsData
            .Count = 1
            ReDim .Item(-1 + .Count)

            .ExtractDataOfSelectedItemOnly = False
            .isEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim i As Integer
            i = 0
            With .Item(i)
                'Stuff that impacts the looks of the list box

                .Index = 0

                .DisplayName = "Target Directory"
                .BrowseDialogType = BrowseDialogTypeStruct.Folder
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .IsRequired = True
                .PermanentBgColor = GlobalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 3

            End With
        End With
    End Function
End Module
Module NTDSUtility_FileMgmt_SetPathWrkDir
    ''' <summary>
    ''' Same single-field layout as the backup path module above.
    ''' </summary>
    Public Function InitializeNTDSUtilityFileMgmtSetPathWrkDirData() As MyCommandItemCollection
        With InitializeNTDSUtilityFileMgmtSetPathWrkDirData
            .Count = 1
            ReDim .Item(-1 + .Count)

            .ExtractDataOfSelectedItemOnly = False
            .isEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim i As Integer
            i = 0
            With .Item(i)
                'Stuff that impacts the looks of the list box

                .Index = 0

                .DisplayName = "Target Directory"
                .BrowseDialogType = BrowseDialogTypeStruct.Folder
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .IsRequired = True
                .PermanentBgColor = GlobalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 3

            End With
        End With
    End Function
End Module
Module NTDSUtility_FileMgmt
    ''' <summary>
    ''' Builds the file management menu. Items are appended one at a time, so the array length, each
    ''' Index and the final Count all follow from curCount. A new block can go anywhere, as long as
    ''' it repeats the same increment, ReDim Preserve and Index lines.
    ''' </summary>
    Public Function InitializeNTDSUtilityFileMgmtData() As MyCommandItemCollection

        With InitializeNTDSUtilityFileMgmtData
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1

            Dim i As Integer, curCount As Integer
            ' Starts at -1 so that the first increment yields index 0.
            curCount = -1
            ' Raised on entry and lowered after the last item, so every item in this menu shares
            ' one position, one deeper than the caller's. If it is 1 on entry, each item gets 2,
            ' and it is back to 1 on return. An early exit between here and the decrement would
            ' leave it raised for every menu built afterward.
            globalNextSyntaxPosition_ += 1

            curCount += 1
            ' Preserve keeps the items already filled. Without it, each ReDim would clear the
            ' earlier items.
            ReDim Preserve .Item(curCount)
            With .Item(curCount)
                'Stuff that impacts the looks of the list box
                .DisplayName = ">Launch->"
                .Switch = "Files"
                'Stuff that does not change the looks of the list box at all
                .SyntaxPosition = globalNextSyntaxPosition_
                ' Index always equals the array position, because both come from curCount.
                .Index = curCount
                .IsLeaf = True
                .ExecuteOnDBLClick = True
            End With

            curCount += 1
            ReDim Preserve .Item(curCount)
            With .Item(curCount)
                'Stuff that impacts the looks of the list box
                .DisplayName = "Compact to"
                .Description = "Invoke Esentutl.exe to compact the existing data file and write the compacted file to the specified directory"
                .Switch = "Compact to"
                'Stuff that does not change the looks of the list box at all
                .SyntaxPosition = globalNextSyntaxPosition_
                .Index = curCount

                ' Submenu collections are built here, while globalNextSyntaxPosition_ is still raised.
                .SubCommandsCollection = NTDSUtility_FileMgmt_CompactTo.InitializeNTDSUtilityFileMgmtCompactToData

            End With

            curCount += 1
            ReDim Preserve .Item(curCount)
            With .Item(curCount)
                'Stuff that impacts the looks of the list box
                .DisplayName = "Header"
                .Description = "Write the header of the Ntds.dit data file to the screen"
                .Switch = "Header"
                'Stuff that does not change the looks of the list box at all
                .SyntaxPosition = globalNextSyntaxPosition_
                .Index = curCount

                .IsLeaf = True
                .ExecuteOnDBLClick = True
            End With

            curCount += 1
            ReDim Preserve .Item(curCount)
            With .Item(curCount)
                'Stuff that impacts the looks of the list box
                .DisplayName = "Checkpoint"
                .Description = "Dump Jet checkpoint file"
                .Switch = "Checkpoint"
                'Stuff that does not change the looks of the list box at all
                .SyntaxPosition = globalNextSyntaxPosition_
                .Index = curCount
                .ExecuteOnDBLClick = True
            End With

            curCount += 1
            ReDim Preserve .Item(curCount)
            With .Item(curCount)
                'Stuff that impacts the looks of the list box
                .DisplayName = "Checksum"
                .Description = "Perform Jet physical integrity check"
                .Switch = "Checksum"
                'Stuff that does not change the looks of the list box at all
                .SyntaxPosition = globalNextSyntaxPosition_
                .Index = curCount
                .ExecuteOnDBLClick = True
            End With

            curCount += 1
            ReDim Preserve .Item(curCount)
            With .Item(curCount)
                'Stuff that impacts the looks of the list box
                .DisplayName = "Dump page"
                .Description = "Dump Jet Database page number"
                .Switch = "Dump page"
                'Stuff that does not change the looks of the list box at all
                .SyntaxPosition = globalNextSyntaxPosition_
                .Index = curCount

                .SubCommandsCollection = Initialize_NTDSUtility_File_Mgmt_Dump_Page_Data.InitializeNTDSUtilityFileMgmtDumpPageData
            End With

            curCount += 1
            ReDim Preserve .Item(curCount)
            With .Item(curCount)
                'Stuff that impacts the looks of the list box
                .DisplayName = "Logfile"
                .Description = "Dump Jet log file"
                .Switch = "Logfile"
                'Stuff that does not change the looks of the list box at all
                .SyntaxPosition = globalNextSyntaxPosition_
                .Index = curCount

                .SubCommandsCollection = Initialize_NTDSUtility_File_Mgmt_Logfile_Data.InitializeNTDSUtilityFileMgmtLogfileData
            End With

            curCount += 1
            ReDim Preserve .Item(curCount)
            With .Item(curCount)
                'Stuff that impacts the looks of the list box
                .DisplayName = "Metadata"
                .Description = "Dump Jet Database metadata"
                .Switch = "Metadata"
                'Stuff that does not change the looks of the list box at all
                .SyntaxPosition = globalNextSyntaxPosition_
                .Index = curCount
                .ExecuteOnDBLClick = True
            End With

            curCount += 1
            ReDim Preserve .Item(curCount)
            With .Item(curCount)
                'Stuff that impacts the looks of the list box
                .DisplayName = "backup excl key"
                .Description = "Set backup exclusion key for the AD DS/LDS"
                .Switch = "Set backup exclusion key"
                'Stuff that does not change the looks of the list box at all
                .SyntaxPosition = globalNextSyntaxPosition_
                .Index = curCount
                .ExecuteOnDBLClick = True
            End With

            curCount += 1
            ReDim Preserve .Item(curCount)
            With .Item(curCount)
                'Stuff that impacts the looks of the list box
                .DisplayName = "Folder Security"
                .Description = "Reset security on NTDS folders to default values"
                .Switch = "Set default folder security"
                'Stuff that does not change the looks of the list box at all
                .SyntaxPosition = globalNextSyntaxPosition_
                .Index = curCount
                .ExecuteOnDBLClick = True
            End With

            curCount += 1
            ReDim Preserve .Item(curCount)
            With .Item(curCount)
                'Stuff that impacts the looks of the list box
                .DisplayName = "Space Usage"
                .Description = "Dump Jet Database space usage"
                .Switch = "Space usage"
                'Stuff that does not change the looks of the list box at all
                .SyntaxPosition = globalNextSyntaxPosition_
                .Index = curCount
                .ExecuteOnDBLClick = True
            End With

            curCount += 1
            ReDim Preserve .Item(curCount)
            With .Item(curCount)
                'Stuff that impacts the looks of the list box
                .DisplayName = "Help"
                .Switch = "Help"
                'Stuff that does not change the looks of the list box at all
                .SyntaxPosition = globalNextSyntaxPosition_
                .Index = curCount
                .ExecuteOnDBLClick = True
                .IsLeaf = True
            End With

            curCount += 1
            ReDim Preserve .Item(curCount)
            With .Item(curCount)
                'Stuff that impacts the looks of the list box
                .DisplayName = "Information"
                .Description = "Analyze and report the free space for the disks that are installed in the system, read the registry, and then report the sizes of the data and log files"
                .Switch = "Info"
                'Stuff that does not change the looks of the list box at all
                .SyntaxPosition = globalNextSyntaxPosition_
                .Index = curCount
                .IsLeaf = True
                .ExecuteOnDBLClick = True
            End With

            curCount += 1
            ReDim Preserve .Item(curCount)
            With .Item(curCount)
                'Stuff that impacts the looks of the list box
                .DisplayName = "Integrity"
                .Description = "Invoke Esentutl.exe to perform an integrity check on the data file, which can detect low-level database corruption"
                .Switch = "Integrity"
                'Stuff that does not change the looks of the list box at all
                .SyntaxPosition = globalNextSyntaxPosition_
                .Index = curCount
                .ExecuteOnDBLClick = True
                .IsLeaf = True

            End With

            curCount += 1
            ReDim Preserve .Item(curCount)
            With .Item(curCount)
                'Stuff that impacts the looks of the list box
                .DisplayName = "Move DB to"
                .Description = "Move the Ntds.dit data file to the new directory specified by %s and update the registry so that, upon service restart, the directory service uses the new location"
                .Switch = "Move db to"
                'Stuff that does not change the looks of the list box at all
                .SyntaxPosition = globalNextSyntaxPosition_
                .Index = curCount

                .SubCommandsCollection = NTDSUtility_FileMgmt_MoveDBTo.InitializeNTDSUtilityFileMgmtMoveDBToData

            End With

            curCount += 1
            ReDim Preserve .Item(curCount)
            With .Item(curCount)
                'Stuff that impacts the looks of the list box
                .DisplayName = "Move logs to"
                .Description = "Move the directory service log files to the new directory specified by %s, and update the registry so that, upon service restart, the directory service uses the new location"
                .Switch = "Move logs to"
                'Stuff that does not change the looks of the list box at all
                .SyntaxPosition = globalNextSyntaxPosition_
                .Index = curCount

                .SubCommandsCollection = NTDSUtility_FileMgmt_MoveLogsTo.InitializeNTDSUtilityFileMgmtMoveLogsToData
            End With

            curCount += 1
            ReDim Preserve .Item(curCount)
            With .Item(curCount)
                'Stuff that impacts the looks of the list box
                .DisplayName = "Recover"
                .Description = "Invoke Esentutl.exe to perform a soft recovery of the database"
                .Switch = "Recover"
                'Stuff that does not change the looks of the list box at all
                .SyntaxPosition = globalNextSyntaxPosition_
                .Index = curCount
                .ExecuteOnDBLClick = True
                .IsLeaf = True
            End With

            curCount += 1
            ReDim Preserve .Item(curCount)
            With .Item(curCount)
                'Stuff that impacts the looks of the list box
                .DisplayName = "Set backup path "
                .Description = "Set the disk-to-disk backup target directory"
                .Switch = "Set path backup"
                'Stuff that does not change the looks of the list box at all
                .SyntaxPosition = globalNextSyntaxPosition_
                .Index = curCount

                .SubCommandsCollection = NTDSUtility_FileMgmt_SetPathBackup.InitializeNTDSUtilityFileMgmtSetPathBackupData
            End With

            curCount += 1
            ReDim Preserve .Item(curCount)
            With .Item(curCount)
                'Stuff that impacts the looks of the list box
                .DisplayName = "Set DB path"
                .Description = "Update the part of the registry that identifies the location and file name of the data file"
                .Switch = "Set path db"
                'Stuff that does not change the looks of the list box at all
                .SyntaxPosition = globalNextSyntaxPosition_
                .Index = curCount

                .SubCommandsCollection = NTDSUtility_FileMgmt_SetPathDB.InitializeNTDSUtilityFileMgmtSetPathDBData

            End With

            curCount += 1
            ReDim Preserve .Item(curCount)
            With .Item(curCount)
                'Stuff that impacts the looks of the list box
                .DisplayName = "Set log path"
                .Description = "Update the part of the registry that identifies the location of the log files"
                .Switch = "Set path logs"
                'Stuff that does not change the looks of the list box at all
                .SyntaxPosition = globalNextSyntaxPosition_
                .Index = curCount

                .SubCommandsCollection = NTDSUtility_FileMgmt_SetPathLogs.InitializeNTDSUtilityFileMgmtSetPathLogsData

            End With

            curCount += 1
            ReDim Preserve .Item(curCount)
            With .Item(curCount)
                'Stuff that impacts the looks of the list box
                .DisplayName = "Set path wrk dir"
                .Description = "Set the part of the registry that identifies the directory service's working directory"
                .Switch = "Set path working dir"
                'Stuff that does not change the looks of the list box at all
                .SyntaxPosition = globalNextSyntaxPosition_
                .Index = curCount

                .SubCommandsCollection = NTDSUtility_FileMgmt_SetPathWrkDir.InitializeNTDSUtilityFileMgmtSetPathWrkDirData

            End With

            curCount += 1
            ReDim Preserve .Item(curCount)
            With .Item(curCount)
                'Stuff that impacts the looks of the list box
                .DisplayName = "<-Quit<"
                .Switch = "Quit"
                'Stuff that does not change the looks of the list box at all
                .SyntaxPosition = globalNextSyntaxPosition_
                .Index = curCount
                .ExecuteOnDBLClick = True
                .IsLeaf = True
            End With
            ' Count is assigned only after the last item and is not updated while the array grows.
            ' The 22 items here leave curCount at 21, giving a Count of 22.
            .Count = curCount + 1
            ' Must mirror the increment at the top. Without it, the position would shift for every
            ' menu built afterward.
            globalNextSyntaxPosition_ -= 1
        End With
    End Function
End Module
Module NTDSUtility_LDAPPolicies_Set
    ''' <summary>
    ''' Two required fields for the Set command: the policy name and its new value.
    ''' </summary>
    Public Function InitializeNTDSUtilityLDAPPoliciesSetData() As MyCommandItemCollection
        With InitializeNTDSUtilityLDAPPoliciesSetData
            ' 2 gives an upper bound of -1 + 2 = 1, so slots 0 and 1.
            .Count = 2
            ReDim .Item(-1 + .Count)

            .ExtractDataOfSelectedItemOnly = False
            .isEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim i As Integer
            i = 0
            With .Item(i)
                'Stuff that impacts the looks of the list box

                .Index = 0

                .DisplayName = "Policy"
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .PermanentBgColor = GlobalItemGroup_1_BackgroundColoR_
                ' Policy takes position 3 and Value takes 4, so Policy always comes first.
                .SyntaxPosition = 3

            End With
            i = 1
            With .Item(i)
                'Stuff that impacts the looks of the list box

                .Index = 1

                ' Value carries the switch text "to", while Policy has no switch of its own.
                .DisplayName = "Value"
                .Switch = "to"
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .PermanentBgColor = GlobalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 4

            End With
        End With
    End Function
End Module
Module NTDSUtility_LDAPPolicies
    ''' <summary>
    ''' Menu for LDAP policy limits. The ReDim bound of 8 and the Count of 9 are written separately
    ''' here, so adding an item means raising both and giving the new item the next Index.
    ''' </summary>
    Public Function InitializeNTDSUtilityLDAPPoliciesData() As MyCommandItemCollection
        With InitializeNTDSUtilityLDAPPoliciesData
            ReDim .Item(8)
            .Count = 9

            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1

            .Item(0).DisplayName = ">Launch->"
            .Item(0).Switch = "Ldap policies"
            ' Positions in this menu are fixed at 1 rather than taken from globalNextSyntaxPosition_.
            .Item(0).SyntaxPosition = 1
            .Item(0).Index = 0
            .Item(0).IsLeaf = True
            .Item(0).ExecuteOnDBLClick = True

            .Item(1).DisplayName = "Cancel changes"
            .Item(1).Description = "Cancel any uncommitted modifications of the LDAP administration limits to the default query policy"
            .Item(1).Switch = "Cancel Changes"
            .Item(1).SyntaxPosition = 1
            .Item(1).Index = 1
            .Item(1).ExecuteOnDBLClick = True
            .Item(1).IsLeaf = True

            .Item(2).DisplayName = "Commit changes"
            .Item(2).Description = "Commit all modifications of the LDAP administration limits to the default query policy"
            .Item(2).Switch = "Commit Changes"
            .Item(2).SyntaxPosition = 1
            .Item(2).Index = 2
            .Item(2).IsLeaf = True
            .Item(2).ExecuteOnDBLClick = True


            .Item(3).DisplayName = "Connections"
            .Item(3).Description = "Invoke the Server connections submenu"
            .Item(3).Switch = "Connections"
            .Item(3).SyntaxPosition = 1
            .Item(3).Index = 3
            ' The metadata cleanup menu uses the same Connections initializer.
            .Item(3).SubCommandsCollection = NTDSUtilityConfigSettingsConnections.InitializeNTDSUtilityConfigSettingsConnectionsData

            .Item(4).DisplayName = "Help"
            .Item(4).Switch = "Help"
            .Item(4).SyntaxPosition = 1
            .Item(4).Index = 4
            .Item(4).ExecuteOnDBLClick = True

            .Item(5).DisplayName = "List"
            .Item(5).Description = "List all supported LDAP administration limits for the domain controller"
            .Item(5).Switch = "List"
            .Item(5).SyntaxPosition = 1
            .Item(5).Index = 5
            .Item(5).ExecuteOnDBLClick = True

            .Item(6).DisplayName = "Set"
            .Item(6).Description = "Set the value of the LDAP administration limit "
            .Item(6).Switch = "Set"
            .Item(6).SyntaxPosition = 1
            .Item(6).Index = 6
            ' Set opens the two-field collection above instead of executing directly. That is why
            ' it sets neither IsLeaf nor ExecuteOnDBLClick.
            .Item(6).SubCommandsCollection = NTDSUtility_LDAPPolicies_Set.InitializeNTDSUtilityLDAPPoliciesSetData

            .Item(7).DisplayName = "Show values"
            .Item(7).Description = "Show the current and proposed values for the LDAP administration limits"
            .Item(7).Switch = "Show values"
            .Item(7).SyntaxPosition = 1
            .Item(7).Index = 7
            .Item(7).ExecuteOnDBLClick = True
            .Item(7).IsLeaf = True

            .Item(8).DisplayName = "<-Quit<"
            .Item(8).Switch = "Quit"
            .Item(8).SyntaxPosition = 1
            .Item(8).Index = 8
            .Item(8).ExecuteOnDBLClick = True

        End With
    End Function
End Module
Module NTDSUtility_MetadataClnUp
    ''' <summary>
    ''' Metadata cleanup menu. As in the LDAP menu, the bound of 7 and the Count of 8 must be kept
    ''' in step by hand, along with each Index.
    ''' </summary>
    Public Function InitializeNTDSUtilityMetadataClnUpData() As MyCommandItemCollection
        With InitializeNTDSUtilityMetadataClnUpData
            ReDim .Item(7)
            .Count = 8

            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1

            .Item(0).DisplayName = ">Launch->"
            ' FullName holds the long form wherever DisplayName is shortened.
            .Item(0).FullName = "Launch Metadata cleanup"
            .Item(0).Switch = "Metadata cleanup"
            .Item(0).SyntaxPosition = 1
            .Item(0).Index = 0
            .Item(0).IsLeaf = True
            .Item(0).ExecuteOnDBLClick = True

            .Item(1).DisplayName = "Connections"
            .Item(1).Description = "Invoke the Server connections submenu"
            .Item(1).Switch = "Connections"
            .Item(1).SyntaxPosition = 1
            .Item(1).Index = 1
            .Item(1).SubCommandsCollection = NTDSUtilityConfigSettingsConnections.InitializeNTDSUtilityConfigSettingsConnectionsData

            .Item(2).DisplayName = "Help"
            .Item(2).Switch = "Help"
            .Item(2).SyntaxPosition = 1
            .Item(2).Index = 2
            .Item(2).IsLeaf = True
            .Item(2).ExecuteOnDBLClick = True

            .Item(3).DisplayName = "Rem sel domain"
            .Item(3).FullName = "Remove selected domain"
            .Item(3).Description = "Remove the metadata associated with the domain that is selected in the Select operation target submenu"
            .Item(3).Switch = "Remove selected domain"
            .Item(3).SyntaxPosition = 1
            .Item(3).Index = 3
            .Item(3).ExecuteOnDBLClick = True
            .Item(3).IsLeaf = True

            .Item(4).DisplayName = "Rem sel NC"
            .Item(4).FullName = "Remove selected Naming Context"
            .Item(4).Description = "Remove the metadata associated with the Naming Context that is selected in the Select operation target submenu"
            .Item(4).Switch = "Remove selected naming context"
            .Item(4).SyntaxPosition = 1
            .Item(4).Index = 4
            .Item(4).IsLeaf = True
            .Item(4).ExecuteOnDBLClick = True

            .Item(5).DisplayName = "Rem sel server"
            .Item(5).FullName = "Remove selected server"
            .Item(5).Description = "Remove directory and FRS metadata for a disabled server from the directory on localhost, and attempt to transfer or seize any operations master roles that are held by the server to localhost"
            .Item(5).Switch = "Remove selected server"
            .Item(5).SyntaxPosition = 1
            .Item(5).Index = 5
            .Item(5).ExecuteOnDBLClick = True
            .Item(5).IsLeaf = True

            .Item(5).SubCommandsCollection = Initialize_NTDSUtility_Metadata_ClnUp_Remove_Selected_Server_Data.InitializeNTDSUtilityMetadataClnUpRemoveSelectedServerData

            .Item(6).DisplayName = "Select op target"
            .Item(6).FullName = "Select operation target"
            .Item(6).Description = "Invoke the Select operation target submenu"
            .Item(6).Switch = "Select operation target"
            .Item(6).SyntaxPosition = 1
            .Item(6).Index = 6
            ' Reuses the domain management Select operation target menu, which the Rem sel item
            ' descriptions refer to.
            .Item(6).SubCommandsCollection = NTDSUtility_DomainMgmt_SelOpTarget.InitializeNTDSUtilityDomainMgmtSelOpTargetData

            .Item(7).DisplayName = "<-Quit<"
            .Item(7).Switch = "Quit"
            .Item(7).SyntaxPosition = 1
            .Item(7).Index = 7
            .Item(7).ExecuteOnDBLClick = True
            .Item(7).IsLeaf = True

        End With
    End Function
End Module
Module NTDSUtility_Popups
    ''' <summary>
    ''' A single required On/Off choice at fixed position 3, drawn from the shared OnOffCombo_ list.
    ''' </summary>
    Public Function InitializeNTDSUtilityPopupsData() As MyCommandItemCollection
        With InitializeNTDSUtilityPopupsData
            ' 1 gives an upper bound of -1 + 1 = 0, so one slot.
            .Count = 1
            ReDim .Item(-1 + .Count)

            .ExtractDataOfSelectedItemOnly = False
            .isEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim i As Integer
            i = 0
            With .Item(i)
                'Stuff that impacts the looks of the list box

                .Index = 0

                .DisplayName = "Setting"
                .ComboBoxItems = OnOffCombo_
                .InputControlType = InputControlTypeEnum.ComboBox
                .IsRequired = True
                .PermanentBgColor = GlobalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 3

            End With
        End With
    End Function
End Module
