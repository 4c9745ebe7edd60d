' Builds the leaf list for creating a TP group, holding a single ignore errors checkbox with the
' noerr switch. The collection is marked IsEndOfBranch with ExtractDataOfSelectedItemOnly off. Its
' one field takes the position one past the base drawn from globalNextSyntaxPosition_.
Option Strict Off
Option Explicit On

Module DiskRAID_Create_TPGroup
'    Set in the diskraid subsytem
'    Level 2
Function InitializeDiskRAIDCreateTPGroupData() As MyCommandItemCollection
    Dim newMyCommandItemCollection As MyCommandItemCollection

    newMyCommandItemCollection.ExtractDataOfSelectedItemOnly = False
    newMyCommandItemCollection.IsEndOfBranch = True
    newMyCommandItemCollection.CurrentlySelectedItemIndex = -1

    Dim newMyCommandItem As MyCommandItem
    Dim currentCommandItemIndex As Integer = -1

    With newMyCommandItemCollection
        globalNextSyntaxPosition_ += 1

        Dim newmenuitemSyntaxPosition As Integer
        newmenuitemSyntaxPosition = globalNextSyntaxPosition_

        newMyCommandItem = InitializeMyCommandItem()

        currentCommandItemIndex += 1
        ' The field is numbered from a local copy, which leaves the shared counter at the base.
        newmenuitemSyntaxPosition += 1

        newMyCommandItem.Index = currentCommandItemIndex
        newMyCommandItem.DisplayName = "ignore errors"
        newMyCommandItem.Switch = "noerr"
        newMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox

        newMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        newMyCommandItem.SyntaxPosition = newmenuitemSyntaxPosition

        ReDim Preserve .Item(currentCommandItemIndex)

        .Item(currentCommandItemIndex) = newMyCommandItem

        ' With only index 0 filled, Count is 1.
        .Count = currentCommandItemIndex + 1
    End With

    InitializeDiskRAIDCreateTPGroupData = newMyCommandItemCollection
End Function
End Module
