' Builds the top-level menu of 26 diskpart commands as fixed-index items and, by calling each
' submenu's initializer, builds the whole tree below them at once. Positions are written as
' literals instead of being taken from globalNextSyntaxPosition_. Commands sit at 1, except "Run
' script file" at 2; submenus sit at 3, and their parameters run from 4 upward. The array bound
' and Count are set together and must stay in step.
Imports alnerel.CommandItemChoice
Friend Module Diskpart
    Public Function InitializeDiskpartData() As MyCommandItemCollection
        Dim temp As New MyCommandItemCollection
        ' Bound 25 gives indices 0 through 25, matching Count 26; adding a command means raising
        ' both and giving it the next Index.
        ReDim temp.Item(25)
        temp.Count = 26
        temp.ExtractDataOfSelectedItemOnly = True
        ' -1 lies outside 0 to Count-1, so no command starts selected.
        temp.CurrentlySelectedItemIndex = -1

        ' Sets no Switch and sits at position 2 instead of 1; the script options in its submenu
        ' take positions 4 to 6. Like Launch, Exit and Help, it has no Description.
        temp.Item(0).DisplayName = "Run script file"
        temp.Item(0).SyntaxPosition = 2
        temp.Item(0).Index = 0
        temp.Item(0).SubCommandsCollection = Diskpart_Script.InitializeDiskpartScriptData

        ' Each leaf command has no SubCommandsCollection, is flagged IsLeaf and also sets
        ' ExecuteOnDBLClick.
        temp.Item(1).DisplayName = ">Launch>"
        temp.Item(1).Switch = "Diskpart"
        temp.Item(1).SyntaxPosition = 1
        temp.Item(1).Index = 1
        temp.Item(1).IsLeaf = True
        temp.Item(1).ExecuteOnDBLClick = True

        temp.Item(2).DisplayName = "<Exit<"
        temp.Item(2).Switch = "exit"
        temp.Item(2).SyntaxPosition = 1
        temp.Item(2).Index = 2
        temp.Item(2).IsLeaf = True
        temp.Item(2).ExecuteOnDBLClick = True

        temp.Item(3).DisplayName = "Active"
        temp.Item(3).Description = "Mark the current basic partition as active"
        temp.Item(3).Switch = "active"
        temp.Item(3).SyntaxPosition = 1
        temp.Item(3).Index = 3
        temp.Item(3).ExecuteOnDBLClick = True
        temp.Item(3).IsLeaf = True

        temp.Item(4).DisplayName = "Add mirror"
        temp.Item(4).Description = "Add a mirror to a simple volume"
        temp.Item(4).Switch = "Add"
        temp.Item(4).SyntaxPosition = 1
        temp.Item(4).Index = 4
        ' Each initializer runs during this call, so every submenu is built eagerly with its own
        ' positions fixed in its code.
        temp.Item(4).SubCommandsCollection = Diskpart_AddDisk.InitializeDiskpartAddDiskData

        ' Assign, Auto mount, Clean, Extend and Remove set both a submenu and ExecuteOnDBLClick.
        ' The other commands that have a submenu leave ExecuteOnDBLClick unset.
        temp.Item(5).DisplayName = "Assign"
        temp.Item(5).Description = "Assign a drive letter or mount point to the selected volume"
        temp.Item(5).Switch = "assign"
        temp.Item(5).SyntaxPosition = 1
        temp.Item(5).Index = 5
        temp.Item(5).ExecuteOnDBLClick = True
        temp.Item(5).SubCommandsCollection = Diskpart_Assign.InitializeDiskpartAssignData

        temp.Item(6).DisplayName = "Auto mount"
        temp.Item(6).Description = "Enable or disable automatic mounting of basic volumes"
        temp.Item(6).Switch = "automount"
        temp.Item(6).SyntaxPosition = 1
        temp.Item(6).Index = 6
        temp.Item(6).ExecuteOnDBLClick = True
        temp.Item(6).SubCommandsCollection = Diskpart_AutoMount.InitializeDiskpartAutoMountData

        temp.Item(7).DisplayName = "Break disk"
        temp.Item(7).Description = "Break a mirror set"
        temp.Item(7).Switch = "break"
        temp.Item(7).SyntaxPosition = 1
        temp.Item(7).Index = 7
        temp.Item(7).SubCommandsCollection = Diskpart_BreakDisk.InitializeDiskpartBreakDiskData

        temp.Item(8).DisplayName = "Clean"
        temp.Item(8).Description = "Clear the configuration information, or all information, off the disk."
        temp.Item(8).Switch = "clean "
        temp.Item(8).SyntaxPosition = 1
        temp.Item(8).Index = 8
        temp.Item(8).ExecuteOnDBLClick = True
        temp.Item(8).SubCommandsCollection = Diskpart_Clean.InitializeDiskpartCleanData

        temp.Item(9).DisplayName = "Convert"
        temp.Item(9).Description = "Convert between different disk formats"
        temp.Item(9).Switch = "convert"
        temp.Item(9).SyntaxPosition = 1
        temp.Item(9).Index = 9
        temp.Item(9).SubCommandsCollection = Diskpart_Convert.InitializeDiskpartConvertData

        temp.Item(10).DisplayName = "Create"
        temp.Item(10).Description = "Create a volume or partition"
        temp.Item(10).Switch = "create"
        temp.Item(10).SyntaxPosition = 1
        temp.Item(10).Index = 10
        temp.Item(10).SubCommandsCollection = Diskpart_Create.InitializeDiskpartCreateData

        temp.Item(11).DisplayName = "Delete"
        temp.Item(11).Description = "Delete an object"
        temp.Item(11).Switch = "delete"
        temp.Item(11).SyntaxPosition = 1
        temp.Item(11).Index = 11
        temp.Item(11).SubCommandsCollection = Diskpart_Delete.InitializeDiskpartDeleteData

        temp.Item(12).DisplayName = "Detail"
        temp.Item(12).Description = "Display information about the selected disk, partition, volume, or virtual hard disk (VHD)"
        temp.Item(12).Switch = "detail"
        temp.Item(12).SyntaxPosition = 1
        temp.Item(12).Index = 12
        ' The Detail and List submenus hold the same three disk, partition and volume leaves but
        ' are built as separate collections.
        temp.Item(12).SubCommandsCollection = Diskpart_Detail.InitializeDiskpartDetailData

        temp.Item(13).DisplayName = "Extend"
        temp.Item(13).Description = "Extend a volume"
        temp.Item(13).Switch = "extend"
        temp.Item(13).SyntaxPosition = 1
        temp.Item(13).Index = 13
        temp.Item(13).ExecuteOnDBLClick = True
        temp.Item(13).SubCommandsCollection = Diskpart_Extend.InitializeDiskpartExtendData

        temp.Item(14).DisplayName = "GPT attributes"
        temp.Item(14).Description = "Assign attributes to the selected GPT partition"
        temp.Item(14).Switch = "gpt"
        temp.Item(14).SyntaxPosition = 1
        temp.Item(14).Index = 14
        temp.Item(14).SubCommandsCollection = Diskpart_GPTAttributes.InitializeDiskpartGPTAttributesData

        temp.Item(15).DisplayName = "Help"
        temp.Item(15).Switch = "Help"
        temp.Item(15).SyntaxPosition = 1
        temp.Item(15).Index = 15
        temp.Item(15).ExecuteOnDBLClick = True
        temp.Item(15).IsLeaf = True

        temp.Item(16).DisplayName = "Import"
        temp.Item(16).Description = "Import a disk group"
        temp.Item(16).Switch = "import"
        temp.Item(16).SyntaxPosition = 1
        temp.Item(16).Index = 16
        temp.Item(16).ExecuteOnDBLClick = True
        temp.Item(16).IsLeaf = True

        temp.Item(17).DisplayName = "Inactive"
        temp.Item(17).Description = "Mark the current basic partition as inactive"
        temp.Item(17).Switch = "inactive"
        temp.Item(17).SyntaxPosition = 1
        temp.Item(17).Index = 17
        temp.Item(17).ExecuteOnDBLClick = True
        temp.Item(17).IsLeaf = True

        temp.Item(18).DisplayName = "List"
        temp.Item(18).Description = "Print out a list of objects"
        temp.Item(18).Switch = "list"
        temp.Item(18).SyntaxPosition = 1
        temp.Item(18).Index = 18
        temp.Item(18).SubCommandsCollection = Diskpart_List.InitializeDiskpartListData

        temp.Item(19).DisplayName = "Online"
        temp.Item(19).Description = "Online a disk that is currently marked as offline"
        temp.Item(19).Switch = "online"
        temp.Item(19).SyntaxPosition = 1
        temp.Item(19).Index = 19
        temp.Item(19).ExecuteOnDBLClick = True
        temp.Item(19).IsLeaf = True

        temp.Item(20).DisplayName = "Remark"
        temp.Item(20).Description = "Add a Script Remark"
        temp.Item(20).Switch = "rem"
        temp.Item(20).SyntaxPosition = 1
        temp.Item(20).Index = 20
        temp.Item(20).ExecuteOnDBLClick = True
        temp.Item(20).IsLeaf = True

        temp.Item(21).DisplayName = "Remove"
        temp.Item(21).Description = "Remove a drive letter or mount point assignment"
        temp.Item(21).Switch = "remove"
        temp.Item(21).SyntaxPosition = 1
        temp.Item(21).Index = 21
        temp.Item(21).ExecuteOnDBLClick = True
        temp.Item(21).SubCommandsCollection = Diskpart_Remove.InitializeDiskpartRemoveData

        temp.Item(22).DisplayName = "Repair disk"
        temp.Item(22).Description = "Repair a RAID-5 volume with a failed member"
        temp.Item(22).Switch = "repair"
        temp.Item(22).SyntaxPosition = 1
        temp.Item(22).Index = 22
        temp.Item(22).SubCommandsCollection = Diskpart_RepairDisk.InitializeDiskpartRepairDiskData

        temp.Item(23).DisplayName = "Rescan"
        temp.Item(23).Description = "Rescan the computer looking for disks and volumes"
        temp.Item(23).Switch = "rescan"
        temp.Item(23).SyntaxPosition = 1
        temp.Item(23).Index = 23
        temp.Item(23).ExecuteOnDBLClick = True
        temp.Item(23).IsLeaf = True

        temp.Item(24).DisplayName = "Retain"
        temp.Item(24).Description = "Place a retained partition under a simple volume"
        temp.Item(24).Switch = "retain"
        temp.Item(24).SyntaxPosition = 1
        temp.Item(24).Index = 24
        temp.Item(24).ExecuteOnDBLClick = True
        temp.Item(24).IsLeaf = True

        ' Its submenu items carry no Switch of their own; the switch text, such as "disk=", is
        ' defined in the one-field lists beneath them.
        temp.Item(25).DisplayName = "Select"
        temp.Item(25).Description = "Move the focus to an object"
        temp.Item(25).Switch = "select"
        temp.Item(25).SyntaxPosition = 1
        temp.Item(25).Index = 25
        temp.Item(25).SubCommandsCollection = Diskpart_Select.InitializeDiskpartSelectData

        ' Count needs no update here because it was fixed up front together with the array size.
        Return temp
    End Function
End Module
