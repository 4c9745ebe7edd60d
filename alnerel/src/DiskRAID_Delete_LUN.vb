' Builds the leaf field list for deleting a LUN: an uninstall checkbox and an ignore errors
' checkbox, both using globalItemGroup_1_BackgroundColoR_. The collection is marked IsEndOfBranch
' with ExtractDataOfSelectedItemOnly off. Its two fields take positions one and two past the base
' drawn from globalNextSyntaxPosition_, and the shared counter stays at that base.
Option Strict Off
Option Explicit On

Module DiskRAID_Delete_LUN
'    Set in the diskraid subsytem
'    Level 2
Function InitializeDiskRAIDDeleteLUNData() As MyCommandItemCollection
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
        newmenuitemSyntaxPosition += 1

        newMyCommandItem.Index = currentCommandItemIndex
        newMyCommandItem.DisplayName = "clean up associated local disk before deleting"
        ' Both fields are checkboxes, so their switches are bare words with no '=' and neither
        ' field sets IsRequired.
        newMyCommandItem.Switch = "uninstall"
        newMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox

        newMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        newMyCommandItem.SyntaxPosition = newmenuitemSyntaxPosition

        ReDim Preserve .Item(currentCommandItemIndex)

        .Item(currentCommandItemIndex) = newMyCommandItem

        newMyCommandItem = InitializeMyCommandItem()

        currentCommandItemIndex += 1
        ' Only the local copy moves: base 12 gives uninstall 13 and noerr 14.
        newmenuitemSyntaxPosition += 1

        newMyCommandItem.Index = currentCommandItemIndex
        newMyCommandItem.DisplayName = "ignore errors"
        newMyCommandItem.Switch = "noerr"
        newMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox

        newMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        newMyCommandItem.SyntaxPosition = newmenuitemSyntaxPosition

        ReDim Preserve .Item(currentCommandItemIndex)

        .Item(currentCommandItemIndex) = newMyCommandItem

        ' Two items end at index 1, so Count is 2.
        .Count = currentCommandItemIndex + 1
    End With

    InitializeDiskRAIDDeleteLUNData = newMyCommandItemCollection
End Function
End Module
