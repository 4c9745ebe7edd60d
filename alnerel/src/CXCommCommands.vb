''' <summary>
''' Builds the nested command-item collections that describe the httpcfg command tree and several
''' IIS command forms (application, backup actions and configuration copy/export). Branch functions
''' return collections whose items attach child collections through SubCommandsCollection; calling
''' one runs every initializer below it, so the whole subtree is built on each call. Those branch
''' collections set ExtractDataOfSelectedItemOnly to True, while leaf collections set it to False
''' and IsEndOfBranch to True. The server, user and password switches are kept in
''' MyCommandItem.SharedItems slots 1 to 3, filled at most once through Static flags, and every IIS
''' leaf except the application form places them at positions 0 to 2. Arrays are sized in two ways:
''' grown one entry at a time with ReDim Preserve and a counter, or allocated once from a constant
''' upper bound.
''' </summary>
Module Httpcfg_Set
    Function InitializeHttpcfgSetData() As MyCommandItemCollection

        Dim retVal As New MyCommandItemCollection
        ' The counter starts at -1 so that the first increment yields index 0; after each block it
        ' holds the highest index used.
        Dim i As Integer = -1

        With retVal
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1

            ' All three Set choices share syntax position 3, one step after the position 2 used by
            ' the choices in InitializeHttpcfgData.
            Dim pos As Integer = 3

            i += 1
            ' Preserve keeps the items already filled in while the array grows by one slot;
            ' without it, earlier entries would be lost.
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "IP listen"
            .Item(i).SyntaxPosition = pos
            .Item(i).Switch = "iplisten"
            .Item(i).Index = i
            ' The child collection is built right away by that function, so this item carries its
            ' own fully built subtree.
            .Item(i).SubCommandsCollection = Httpcfg_Delete_IpListen.InitializeHttpcfgDeleteIpListenData

            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "SSL"
            .Item(i).SyntaxPosition = pos
            .Item(i).Switch = "ssl"
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = Httpcfg_Set_SSL.InitializeHttpcfgSetSSLData

            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "URL ACL"
            .Item(i).SyntaxPosition = pos
            .Item(i).Switch = "urlacl"
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = Httpcfg_Set_UrlACL.InitializeHttpcfgSetUrlACLData

            ' With three items added, i ends at 2 and Count becomes 3; Count is not updated by
            ' ReDim, so it must be set by hand after the last item.
            .Count = (i + 1)
        End With

        Return retVal

    End Function
End Module
Module Httpcfg
    Function InitializeHttpcfgData() As MyCommandItemCollection

        Dim retVal As New MyCommandItemCollection
        Dim i As Integer = -1

        With retVal
            ' A branch level where only the chosen item's data is used; -1 is not a valid array
            ' index, so no item starts out selected.
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1

            Dim pos As Integer = 2
            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Delete"
            .Item(i).SyntaxPosition = pos
            .Item(i).Switch = "delete"
            .Item(i).Index = i
            ' Delete, Query and Set each receive a child collection, so this function builds the
            ' full httpcfg tree, including the three subtrees under Set.
            .Item(i).SubCommandsCollection = Httpcfg_Delete.InitializeHttpcfgDeleteData

            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Help"
            .Item(i).SyntaxPosition = pos
            .Item(i).Switch = "/?"
            .Item(i).Index = i
            ' Help has no child collection and is the only choice here marked ExecuteOnDBLClick.
            .Item(i).ExecuteOnDBLClick = True

            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Query"
            .Item(i).SyntaxPosition = pos
            .Item(i).Switch = "query"
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = Httpcfg_Query.InitializeHttpcfgQueryData

            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Set"
            .Item(i).SyntaxPosition = pos
            .Item(i).Switch = "set"
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = Httpcfg_Set.InitializeHttpcfgSetData


            ' Four items were added, so i is 3 and Count becomes 4.
            .Count = (i + 1)
        End With

        Return retVal

    End Function
End Module
Module _IIS_Password_Shared_Switch
    Function InitializeIISPasswordSharedSwitchData() As MyCommandItem

        ' Static keeps this flag across calls, so the shared slot is filled only on the first call
        ' and later calls skip straight to the return.
        Static bInitializeIISPasswordSharedSwitchData As Boolean = True

        If bInitializeIISPasswordSharedSwitchData = True Then
            With MyCommandItem.SharedItems
                ' Index is 2 even though the SharedItems slot is 3, because callers place this
                ' item at position 2 of their own collections.
                .Item(3).Index = 2

                .Item(3).DisplayName = "Password"
                .Item(3).Switch = "/p"

                ' The group index equals the SharedItems slot number, and the same pattern holds
                ' for the server (1) and user (2) switches.
                .Item(3).SharedValuesGroupIndex = 3
                .Item(3).IsPassword = True

                .Item(3).InputControlType = InputControlTypeEnum.TextBox
                .Item(3).AutoQuote = True

                ' The shared switches use the group 3 colour constant, while the leaf-specific
                ' items in this file use group 1.
                .Item(3).PermanentBgColor = globalItemGroup_3_BackgroundColoR_

                ' Password sits at syntax position 4, after server (2) and user (3), which leaves
                ' 5 for the backup action choices and 6 onward for leaf items.
                .Item(3).SyntaxPosition = 4
            End With
            bInitializeIISPasswordSharedSwitchData = False
        End If
        ' The same slot is returned whether it was filled on this call or on an earlier one.
        Return MyCommandItem.SharedItems.Item(3)
    End Function
End Module
Module _IIS_Server_Switch
    Function InitializeIISServerSharedSwitchData() As MyCommandItem

        Static bInitializeIISServerSharedSwitchData As Boolean = True

        If bInitializeIISServerSharedSwitchData = True Then
            With MyCommandItem.SharedItems
                ' Index 0 matches the position at which callers store the server switch.
                .Item(1).Index = 0

                .Item(1).DisplayName = "Server"
                .Item(1).Switch = "/s"

                .Item(1).SharedValuesGroupIndex = 1

                .Item(1).InputControlType = InputControlTypeEnum.TextBox
                .Item(1).AutoQuote = True

                .Item(1).PermanentBgColor = globalItemGroup_3_BackgroundColoR_

                ' Position 2 is the lowest syntax position given to any shared switch.
                .Item(1).SyntaxPosition = 2
            End With
            bInitializeIISServerSharedSwitchData = False
        End If
        Return MyCommandItem.SharedItems.Item(1)

    End Function
End Module
Module _IIS_User_Shared_Switch
    Function InitializeIISUserSharedSwitchData() As MyCommandItem

        ' The same one-time initialization guard as for the password switch, with its own Static
        ' flag.
        Static bInitializeIISUserSharedSwitchData As Boolean = True

        If bInitializeIISUserSharedSwitchData = True Then
            With MyCommandItem.SharedItems
                ' Index 1 matches the position at which callers store the user switch.
                .Item(2).Index = 1

                .Item(2).DisplayName = "User"
                .Item(2).Switch = "/u"

                .Item(2).SharedValuesGroupIndex = 2

                .Item(2).InputControlType = InputControlTypeEnum.TextBox
                ' Unlike the server and password switches, this one is given the Users browse
                ' dialog type.
                .Item(2).BrowseDialogType = BrowseDialogTypeStruct.Users
                .Item(2).AutoQuote = True

                .Item(2).PermanentBgColor = globalItemGroup_3_BackgroundColoR_

                .Item(2).SyntaxPosition = 3
            End With
            bInitializeIISUserSharedSwitchData = False
        End If
        Return MyCommandItem.SharedItems.Item(2)

    End Function
End Module
Module IIS_Application
    Function InitializeIISApplicationData() As MyCommandItemCollection
        ' The constant is the highest array index, not the count: 3 - 1 = 2 gives slots 0 to 2 and
        ' a Count of 3.
        Const total_items_count As Integer = 3 - 1

        Dim retVal As New MyCommandItemCollection

        With retVal
            .Count = total_items_count + 1
            ' ReDim without Preserve allocates a new array sized once; adding an item means
            ' raising the constant as well as adding its With block.
            ReDim .Item(total_items_count)

            ' A leaf collection: data is taken from all of its items rather than from a single
            ' selection.
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            With .Item(0)
                .Index = 0
                .DisplayName = "Application Pool ID"
                .Switch = "/a"

                ' The application pool ID and PID items each name the other's switch in
                ' ExclusiveList, pairing the two.
                .ExclusiveList = "/p-"

                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = 2
            End With

            With .Item(1)
                .Index = 1
                .DisplayName = "PID"
                .Switch = "/p"

                ' This is the mirror entry of the one on the application pool ID item; changing
                ' one switch means updating the other list too.
                .ExclusiveList = "/a-"

                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = 3
            End With

            With .Item(2)
                .Index = 2
                .DisplayName = "Help"
                .Switch = "/?"

                ' Help is the last item and has the highest syntax position, 4; each leaf
                ' collection in this file follows the same pattern.
                .ExecuteOnDBLClick = True

                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True

                .SyntaxPosition = 4
            End With

        End With

        Return retVal

    End Function
End Module
Module IIS_Backup_Backup
    Function InitializeIISBackupBackupData() As MyCommandItemCollection
        ' Eight items: the three shared switches, four backup-specific switches and Help.
        Const total_items_count As Integer = 8 - 1

        Dim retVal As New MyCommandItemCollection

        With retVal
            .Count = total_items_count + 1
            ReDim .Item(total_items_count)

            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1


            ' Slots 0 to 2 receive the shared switches; their Index values 0, 1 and 2 were chosen
            ' to match these positions.
            .Item(0) = InitializeIISServerSharedSwitchData()
            .Item(1) = InitializeIISUserSharedSwitchData()
            .Item(2) = InitializeIISPasswordSharedSwitchData()

            With .Item(3)
                .Index = 3
                .DisplayName = "Backup Name"
                .Switch = "/b"

                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                ' Leaf-specific items start at syntax position 6, after the shared switches (2 to
                ' 4) and the backup action chosen at 5.
                .SyntaxPosition = 6
            End With


            With .Item(4)
                .Index = 4
                .DisplayName = "Version Number"
                .Switch = "/v"

                .InputControlType = InputControlTypeEnum.TextBox

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = 7
            End With

            With .Item(5)
                .Index = 5
                .DisplayName = "Backup Password"
                .Switch = "/e"

                ' Marked as a password but, unlike the shared password switch, not set to
                ' AutoQuote.
                .IsPassword = True
                .InputControlType = InputControlTypeEnum.TextBox

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = 8
            End With

            With .Item(6)
                .Index = 6
                .DisplayName = "Overwrite"
                .Switch = "/overwrite"

                ' A check box, so this switch takes no typed value.
                .InputControlType = InputControlTypeEnum.CheckBox

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = 9
            End With

            With .Item(7)
                .Index = 7
                .DisplayName = "Help"
                .Switch = "/?"

                .ExecuteOnDBLClick = True

                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True

                ' Help ends the list at position 10, the highest in this collection.
                .SyntaxPosition = 10
            End With

        End With

        Return retVal


    End Function
End Module
Module IIS_Backup_Delete
    Function InitializeIISBackupDeleteData() As MyCommandItemCollection
        ' Six items: the shared switches, backup name, version and Help.
        Const total_items_count As Integer = 6 - 1

        Dim retVal As New MyCommandItemCollection

        With retVal
            .Count = total_items_count + 1
            ReDim .Item(total_items_count)

            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1


            .Item(0) = InitializeIISServerSharedSwitchData()
            .Item(1) = InitializeIISUserSharedSwitchData()
            .Item(2) = InitializeIISPasswordSharedSwitchData()

            With .Item(3)
                .Index = 3
                .DisplayName = "Backup Name"
                .Switch = "/b"

                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                ' Here backup name is required, whereas the backup-creation form leaves it
                ' optional.
                .IsRequired = True

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = 6
            End With

            With .Item(4)
                .Index = 4
                .DisplayName = "Version Number"
                .Switch = "/v"

                .InputControlType = InputControlTypeEnum.TextBox
                ' Version is required for delete but optional in the backup and restore forms.
                .IsRequired = True

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = 7
            End With

            With .Item(5)
                .Index = 5
                .DisplayName = "Help"
                .Switch = "/?"

                .ExecuteOnDBLClick = True

                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True

                .SyntaxPosition = 8
            End With

        End With

        Return retVal


    End Function
End Module
Module IIS_Backup_List
    Function InitializeIISBackupListData() As MyCommandItemCollection
        ' Four items: only the shared switches and Help.
        Const total_items_count As Integer = 4 - 1

        Dim retVal As New MyCommandItemCollection

        With retVal
            .Count = total_items_count + 1
            ReDim .Item(total_items_count)

            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1


            ' Even this minimal form repeats the shared-switch assignments, and each call returns
            ' the slot filled on the first call.
            .Item(0) = InitializeIISServerSharedSwitchData()
            .Item(1) = InitializeIISUserSharedSwitchData()
            .Item(2) = InitializeIISPasswordSharedSwitchData()

            With .Item(3)
                .Index = 3
                .DisplayName = "Help"
                .Switch = "/?"

                .ExecuteOnDBLClick = True

                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True

                ' Help takes position 6, the first position after the shared switches and the
                ' action at 5.
                .SyntaxPosition = 6
            End With

        End With

        Return retVal


    End Function
End Module
Module IIS_Backup_Restore
    Function InitializeIISBackupRestoreData() As MyCommandItemCollection
        ' Seven items: the shared switches, backup name, version, backup password and Help.
        Const total_items_count As Integer = 7 - 1

        Dim retVal As New MyCommandItemCollection

        With retVal
            .Count = total_items_count + 1
            ReDim .Item(total_items_count)

            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1


            .Item(0) = InitializeIISServerSharedSwitchData()
            .Item(1) = InitializeIISUserSharedSwitchData()
            .Item(2) = InitializeIISPasswordSharedSwitchData()

            With .Item(3)
                .Index = 3
                .DisplayName = "Backup Name"
                .Switch = "/b"

                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                ' Backup name is required here, as it is for delete.
                .IsRequired = True

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = 6
            End With

            With .Item(4)
                .Index = 4
                .DisplayName = "Version Number"
                .Switch = "/v"

                ' Version is not marked required here, unlike the delete form.
                .InputControlType = InputControlTypeEnum.TextBox

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = 7
            End With

            With .Item(5)
                .Index = 5
                .DisplayName = "Backup Password"
                .Switch = "/e"

                .IsPassword = True
                .InputControlType = InputControlTypeEnum.TextBox

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = 8
            End With

            With .Item(6)
                .Index = 6
                .DisplayName = "Help"
                .Switch = "/?"

                .ExecuteOnDBLClick = True

                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True

                .SyntaxPosition = 9
            End With

        End With

        Return retVal


    End Function
End Module

Module IIS_Backup
    Function InitializeIISBackupData() As MyCommandItemCollection

        Dim retVal As New MyCommandItemCollection

        With retVal
            ' The array is sized to 4 slots (0 to 3) and Count is set to 4 by hand, so both
            ' literals must change together when an action is added.
            ReDim .Item(3)
            .Count = 4
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1

            .Item(0).DisplayName = "Backup"
            .Item(0).Switch = "/backup"
            ' All four actions share syntax position 5, between the shared switches (2 to 4) and
            ' the leaf items (6 and up).
            .Item(0).SyntaxPosition = 5
            .Item(0).Index = 0
            ' Backup and List are marked ExecuteOnDBLClick, while Delete and Restore, whose leaves
            ' contain required items, are not.
            .Item(0).ExecuteOnDBLClick = True
            .Item(0).SubCommandsCollection = IIS_Backup_Backup.InitializeIISBackupBackupData

            .Item(1).DisplayName = "Delete"
            .Item(1).Switch = "/delete"
            .Item(1).SyntaxPosition = 5
            .Item(1).Index = 1
            .Item(1).SubCommandsCollection = IIS_Backup_Delete.InitializeIISBackupDeleteData


            .Item(2).DisplayName = "List"
            .Item(2).Switch = "/list"
            .Item(2).SyntaxPosition = 5
            .Item(2).Index = 2
            ' Each action item builds its leaf collection eagerly, which also triggers the
            ' one-time setup of the shared switches on the first call.
            .Item(2).ExecuteOnDBLClick = True
            .Item(2).SubCommandsCollection = IIS_Backup_List.InitializeIISBackupListData

            .Item(3).DisplayName = "Restore"
            .Item(3).Switch = "/restore"
            .Item(3).SyntaxPosition = 5
            .Item(3).Index = 3
            .Item(3).SubCommandsCollection = IIS_Backup_Restore.InitializeIISBackupRestoreData

        End With

        Return retVal

    End Function
End Module
Module IIS_Config_Copy
    Function InitializeIISConfigCopyData() As MyCommandItemCollection
        ' Seven items: the shared switches, three target switches and Help.
        Const total_items_count As Integer = 7 - 1

        Dim retVal As New MyCommandItemCollection

        With retVal
            .Count = total_items_count + 1
            ReDim .Item(total_items_count)

            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1


            .Item(0) = InitializeIISServerSharedSwitchData()
            .Item(1) = InitializeIISUserSharedSwitchData()
            .Item(2) = InitializeIISPasswordSharedSwitchData()

            With .Item(3)
                .Index = 3
                .DisplayName = "Target Server"
                .Switch = "/ts"

                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                ' All three target switches are marked required in this form.
                .IsRequired = True

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = 6
            End With

            With .Item(4)
                .Index = 4
                .DisplayName = "Target User"
                .Switch = "/tu"

                ' Uses the Users browse dialog type, like the shared user switch, but without
                ' AutoQuote.
                .BrowseDialogType = BrowseDialogTypeStruct.Users
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = 7
            End With

            With .Item(5)
                .Index = 5
                .DisplayName = "Target Password"
                .Switch = "/tp"

                .IsPassword = True
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = 8
            End With

            With .Item(6)
                .Index = 6
                .DisplayName = "Help"
                .Switch = "/?"

                .ExecuteOnDBLClick = True

                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True

                .SyntaxPosition = 9
            End With

        End With

        Return retVal


    End Function
End Module
Module IIS_Config_Export
    Function InitializeIISConfigExportData() As MyCommandItemCollection
        ' Nine items, the largest collection here: the shared switches, five export-specific items
        ' and Help.
        Const total_items_count As Integer = 9 - 1

        Dim retVal As New MyCommandItemCollection

        With retVal
            .Count = total_items_count + 1
            ReDim .Item(total_items_count)

            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1


            .Item(0) = InitializeIISServerSharedSwitchData()
            .Item(1) = InitializeIISUserSharedSwitchData()
            .Item(2) = InitializeIISPasswordSharedSwitchData()

            With .Item(3)
                .Index = 3
                .DisplayName = "Decrypt Password"
                .Switch = "/d"

                ' The only password item outside the shared switch that also sets AutoQuote.
                .IsPassword = True
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = 6
            End With

            With .Item(4)
                .Index = 4
                .DisplayName = "Configuration File"
                .Switch = "/f"

                ' FileSave is used for the output file, and the source path below uses Folder;
                ' both items are required.
                .BrowseDialogType = BrowseDialogTypeStruct.FileSave
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .AutoQuote = True

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = 7
            End With

            With .Item(5)
                .Index = 5
                .DisplayName = "Source Metabase Path"
                .Switch = "/sp"

                ' Required like the configuration file, with the Folder browse type.
                .BrowseDialogType = BrowseDialogTypeStruct.Folder
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .AutoQuote = True

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = 8
            End With

            With .Item(6)
                .Index = 6
                .DisplayName = "Export Inherited Settings"
                ' The inherited and children switches are check boxes at positions 9 and 10, so
                ' neither takes a typed value.
                .Switch = "/inherited"

                .InputControlType = InputControlTypeEnum.CheckBox

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = 9
            End With

            With .Item(7)
                .Index = 7
                .DisplayName = "Export Child Node Config"
                .Switch = "/children"

                .InputControlType = InputControlTypeEnum.CheckBox

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = 10
            End With

            With .Item(8)
                .Index = 8
                .DisplayName = "Help"
                .Switch = "/?"

                .ExecuteOnDBLClick = True

                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True

                ' Help ends at position 11, the highest syntax position in this file.
                .SyntaxPosition = 11
            End With

        End With

        Return retVal


    End Function
End Module
