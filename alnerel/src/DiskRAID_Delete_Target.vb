' Builds a one-field leaf list, an ignore errors checkbox with the noerr switch, which the delete
' menu uses for both its target and TP group entries. The collection is marked IsEndOfBranch with
' ExtractDataOfSelectedItemOnly off.
Option Strict Off
Option Explicit On

Module DiskRAID_Delete_Target
'    Set in the diskraid subsytem
'    Level 2
Function InitializeDiskRAIDDeleteTargetData() As MyCommandItemCollection
    Dim newMyCommandItemCollection As MyCommandItemCollection

    newMyCommandItemCollection.ExtractDataOfSelectedItemOnly = False
    newMyCommandItemCollection.IsEndOfBranch = True
    newMyCommandItemCollection.CurrentlySelectedItemIndex = -1

    Dim newMyCommandItem As MyCommandItem
    Dim currentCommandItemIndex As Integer = -1

    With newMyCommandItemCollection
        globalNextSyntaxPosition_ += 1

        Dim newmenuitemSyntaxPosition As Integer
        ' The base comes from one increment of the shared counter and the field sits one past it;
        ' for example, base 12 puts noerr at 13.
        newmenuitemSyntaxPosition = globalNextSyntaxPosition_

        newMyCommandItem = InitializeMyCommandItem()

        currentCommandItemIndex += 1
        newmenuitemSyntaxPosition += 1

        newMyCommandItem.Index = currentCommandItemIndex
        newMyCommandItem.DisplayName = "ignore errors"
        newMyCommandItem.Switch = "noerr"
        newMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox

        newMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        newMyCommandItem.SyntaxPosition = newmenuitemSyntaxPosition

        ReDim Preserve .Item(currentCommandItemIndex)

        .Item(currentCommandItemIndex) = newMyCommandItem

        ' Count is 1, for the single item at index 0.
        .Count = currentCommandItemIndex + 1
    End With

    InitializeDiskRAIDDeleteTargetData = newMyCommandItemCollection
End Function
End Module
