' Builds the create menu with three entries, LUN, iSCSI target and TP group, each holding the
' collection its own builder returns. This level takes one syntax position from
' globalNextSyntaxPosition_ and gives the counter back that value before each child, so every
' child subtree starts one past it. For example, with the counter at 10 on entry, all three
' entries get position 11 and each child builder begins at 12.
Option Strict Off
Option Explicit On

Module DiskRAID_Create
'    Set in the diskraid subsytem
'    Level 1
Function InitializeDiskRAIDCreateData() As MyCommandItemCollection
    Dim newMyCommandItemCollection As MyCommandItemCollection

    newMyCommandItemCollection.ExtractDataOfSelectedItemOnly = True

    newMyCommandItemCollection.CurrentlySelectedItemIndex = -1
    Dim currentCommandItemIndex As Integer = -1
    With newMyCommandItemCollection
        ' Advancing the shared counter first puts this level's entries one past the value the
        ' caller left, which is the caller's own position when a menu level calls it.
        globalNextSyntaxPosition_ += 1

        Dim newmenuitemSyntaxPosition As Integer
        newmenuitemSyntaxPosition = globalNextSyntaxPosition_

        currentCommandItemIndex += 1
        globalNextSyntaxPosition_ = newmenuitemSyntaxPosition


        ' ReDim Preserve grows the array by one slot and keeps the entries already written.
        ' Entries at this level are filled field by field in place rather than starting from
        ' InitializeMyCommandItem as the leaf lists do.
        ReDim Preserve .Item(currentCommandItemIndex)

        .Item(currentCommandItemIndex).DisplayName = "LUN "
        .Item(currentCommandItemIndex).FullName = "logical unit number "
        .Item(currentCommandItemIndex).SyntaxPosition = newmenuitemSyntaxPosition
        .Item(currentCommandItemIndex).Switch = "lun"
        .Item(currentCommandItemIndex).Index = currentCommandItemIndex

        .Item(currentCommandItemIndex).SubCommandsCollection = DiskRAID_Create_LUN.InitializeDiskRAIDCreateLUNData

        currentCommandItemIndex += 1
        globalNextSyntaxPosition_ = newmenuitemSyntaxPosition

        ReDim Preserve .Item(currentCommandItemIndex)

        .Item(currentCommandItemIndex).DisplayName = "iSCSI target"
        .Item(currentCommandItemIndex).Description = "Create a new Internet Small Computer System Interface (iSCSI) target on the currently selected subsystem"
        .Item(currentCommandItemIndex).SyntaxPosition = newmenuitemSyntaxPosition
        .Item(currentCommandItemIndex).Switch = "target"
        .Item(currentCommandItemIndex).Index = currentCommandItemIndex

        .Item(currentCommandItemIndex).SubCommandsCollection = DiskRAID_Create_Target.InitializeDiskRAIDCreateTargetData

        currentCommandItemIndex += 1
        globalNextSyntaxPosition_ = newmenuitemSyntaxPosition

        ReDim Preserve .Item(currentCommandItemIndex)

        .Item(currentCommandItemIndex).DisplayName = "TP group "
        .Item(currentCommandItemIndex).FullName = "target portal group "
        .Item(currentCommandItemIndex).Description = "Create a new Small Computer System Interface (iSCSI) target portal group on the currently selected target"
        .Item(currentCommandItemIndex).SyntaxPosition = newmenuitemSyntaxPosition
        .Item(currentCommandItemIndex).Switch = "tpgroup"
        .Item(currentCommandItemIndex).Index = currentCommandItemIndex
        ' The TP group entry is the only one in this menu with ExecuteOnDBLClick set.
        .Item(currentCommandItemIndex).ExecuteOnDBLClick = True
        .Item(currentCommandItemIndex).SubCommandsCollection = DiskRAID_Create_TPGroup.InitializeDiskRAIDCreateTPGroupData

        ' Three entries end at index 2, so Count is 3.
        .Count = currentCommandItemIndex + 1
    End With

    InitializeDiskRAIDCreateData = newMyCommandItemCollection
End Function
End Module
