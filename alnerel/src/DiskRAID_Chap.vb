' Builds the two-entry chap menu, initiator and target, where each entry holds the sub-collection
' returned by another builder. The level takes one position from globalNextSyntaxPosition_ and
' puts the counter back to that value before each child builder runs, so both child subtrees
' number their positions from the same base.
Option Strict Off
Option Explicit On

Module DiskRAID_Chap
'    Set in the diskraid subsytem
'    Level 2
Function InitializeDiskRAIDChapData() As MyCommandItemCollection
    Dim newMyCommandItemCollection As MyCommandItemCollection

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

        .Item(currentCommandItemIndex).DisplayName = "initiator "
        .Item(currentCommandItemIndex).SyntaxPosition = newmenuitemSyntaxPosition
        .Item(currentCommandItemIndex).Switch = "initiator"
        .Item(currentCommandItemIndex).Index = currentCommandItemIndex

        .Item(currentCommandItemIndex).SubCommandsCollection = DiskRAID_Chap_Initiator.InitializeDiskRAIDChapInitiatorData

        currentCommandItemIndex += 1
        ' The initiator builder has just advanced the shared counter, so it is reset here. Without
        ' the reset, the target subtree would start numbering after the initiator subtree's
        ' positions instead of at the same base.
        globalNextSyntaxPosition_ = newmenuitemSyntaxPosition

        ReDim Preserve .Item(currentCommandItemIndex)

        .Item(currentCommandItemIndex).DisplayName = "target"
        .Item(currentCommandItemIndex).SyntaxPosition = newmenuitemSyntaxPosition
        .Item(currentCommandItemIndex).Switch = "target"
        .Item(currentCommandItemIndex).Index = currentCommandItemIndex

        .Item(currentCommandItemIndex).SubCommandsCollection = DiskRAID_Chap_Target.InitializeDiskRAIDChapTargetData

        ' Count is the last zero-based index plus one: two entries end at index 1, giving 2.
        .Count = currentCommandItemIndex + 1

    End With

    InitializeDiskRAIDChapData = newMyCommandItemCollection
End Function
End Module
