' Builds the delete menu of LUN, iSCSI target and TP group entries, each with ExecuteOnDBLClick
' set and each carrying a leaf collection. All three share this level's syntax position, and the
' shared counter is reset to it before each child builder so every subtree starts from the same
' base. The target and TP group entries both call InitializeDiskRAIDDeleteTargetData, so each gets
' its own separately built noerr list.
Option Strict Off
Option Explicit On

Module DiskRAID_Delete
'    Set in the diskraid subsytem
'    Level 1
Function InitializeDiskRAIDDeleteData() As MyCommandItemCollection
    Dim newMyCommandItemCollection As MyCommandItemCollection

    ' This flag is set True in the menu levels and False in the leaf lists they point to.
    newMyCommandItemCollection.ExtractDataOfSelectedItemOnly = True

    newMyCommandItemCollection.CurrentlySelectedItemIndex = -1
    Dim currentCommandItemIndex As Integer = -1
    With newMyCommandItemCollection
        globalNextSyntaxPosition_ += 1

        Dim newmenuitemSyntaxPosition As Integer
        newmenuitemSyntaxPosition = globalNextSyntaxPosition_

        currentCommandItemIndex += 1
        globalNextSyntaxPosition_ = newmenuitemSyntaxPosition


        ReDim Preserve .Item(currentCommandItemIndex)

        .Item(currentCommandItemIndex).DisplayName = "LUN "
        .Item(currentCommandItemIndex).FullName = "Delete the currently selected LUN and all data on it"
        .Item(currentCommandItemIndex).SyntaxPosition = newmenuitemSyntaxPosition
        .Item(currentCommandItemIndex).Switch = "lun"
        .Item(currentCommandItemIndex).Index = currentCommandItemIndex
        .Item(currentCommandItemIndex).ExecuteOnDBLClick = True
        .Item(currentCommandItemIndex).SubCommandsCollection = DiskRAID_Delete_LUN.InitializeDiskRAIDDeleteLUNData

        currentCommandItemIndex += 1
        ' Reset after the LUN builder advanced the counter. With the counter at 10 on entry, this
        ' level is 11 and both delete builders start at 12.
        globalNextSyntaxPosition_ = newmenuitemSyntaxPosition

        ReDim Preserve .Item(currentCommandItemIndex)

        .Item(currentCommandItemIndex).DisplayName = "iSCSI target"
        .Item(currentCommandItemIndex).FullName = "Delete currently selected Small Computer System Interface (iSCSI) target if no LUNs are associated with the target"
        .Item(currentCommandItemIndex).SyntaxPosition = newmenuitemSyntaxPosition
        .Item(currentCommandItemIndex).Switch = "target"
        .Item(currentCommandItemIndex).Index = currentCommandItemIndex
        .Item(currentCommandItemIndex).ExecuteOnDBLClick = True
        .Item(currentCommandItemIndex).SubCommandsCollection = DiskRAID_Delete_Target.InitializeDiskRAIDDeleteTargetData

        currentCommandItemIndex += 1
        globalNextSyntaxPosition_ = newmenuitemSyntaxPosition

        ReDim Preserve .Item(currentCommandItemIndex)

        .Item(currentCommandItemIndex).DisplayName = "TP group "
        .Item(currentCommandItemIndex).FullName = "Delete the currently selected Small Computer System Interface (iSCSI) target portal group"
        .Item(currentCommandItemIndex).SyntaxPosition = newmenuitemSyntaxPosition
        .Item(currentCommandItemIndex).Switch = "tpgroup"
        .Item(currentCommandItemIndex).Index = currentCommandItemIndex
        .Item(currentCommandItemIndex).ExecuteOnDBLClick = True
        ' This is the same builder as the target entry, called again. Its advance is the last one,
        ' so the counter is left one past this level's position, 12 in the example above, when the
        ' menu returns.
        .Item(currentCommandItemIndex).SubCommandsCollection = DiskRAID_Delete_Target.InitializeDiskRAIDDeleteTargetData

        ' Three entries end at index 2, so Count is 3.
        .Count = currentCommandItemIndex + 1
    End With

    InitializeDiskRAIDDeleteData = newMyCommandItemCollection
End Function
End Module
