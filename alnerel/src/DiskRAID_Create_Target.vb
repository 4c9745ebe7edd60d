' Builds the leaf field list for creating an iSCSI target: a required friendly name, an optional
' iSCSI name and an ignore errors checkbox. The collection is marked IsEndOfBranch with
' ExtractDataOfSelectedItemOnly off. One increment of globalNextSyntaxPosition_ sets a base, and
' the three fields take base+1 to base+3 from a local copy, so the shared counter is left at the
' base.
Option Strict Off
Option Explicit On

Module DiskRAID_Create_Target
'    Set in the diskraid subsytem
'    Level 2
Function InitializeDiskRAIDCreateTargetData() As MyCommandItemCollection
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

        newMyCommandItem.DisplayName = "friendly name "
        newMyCommandItem.Switch = "name="
        newMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        ' Of the two text boxes, only the friendly name sets IsRequired.
        newMyCommandItem.IsRequired = True
        newMyCommandItem.AutoQuote = True
        newMyCommandItem.ConcatenateTextValueToPrevText = True

        newMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        newMyCommandItem.SyntaxPosition = newmenuitemSyntaxPosition

        ReDim Preserve .Item(currentCommandItemIndex)

        .Item(currentCommandItemIndex) = newMyCommandItem

        newMyCommandItem = InitializeMyCommandItem()

        currentCommandItemIndex += 1
        newmenuitemSyntaxPosition += 1

        newMyCommandItem.Index = currentCommandItemIndex
        newMyCommandItem.DisplayName = "ISCSI name "
        ' The iscsiname= switch ends in '=' like the other text field. It sets AutoQuote and
        ' ConcatenateTextValueToPrevText just as the friendly name does.
        newMyCommandItem.Switch = "iscsiname="
        newMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        newMyCommandItem.AutoQuote = True
        newMyCommandItem.ConcatenateTextValueToPrevText = True

        newMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        newMyCommandItem.SyntaxPosition = newmenuitemSyntaxPosition

        ReDim Preserve .Item(currentCommandItemIndex)

        .Item(currentCommandItemIndex) = newMyCommandItem

        newMyCommandItem = InitializeMyCommandItem()

        currentCommandItemIndex += 1
        ' With the counter at 20 on entry the base is 21, so name=, iscsiname= and noerr take 22,
        ' 23 and 24.
        newmenuitemSyntaxPosition += 1

        newMyCommandItem.Index = currentCommandItemIndex
        newMyCommandItem.DisplayName = "ignore errors"
        newMyCommandItem.Switch = "noerr"
        newMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox

        newMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        newMyCommandItem.SyntaxPosition = newmenuitemSyntaxPosition

        ReDim Preserve .Item(currentCommandItemIndex)

        .Item(currentCommandItemIndex) = newMyCommandItem

        ' Three items end at index 2, so Count is 3.
        .Count = currentCommandItemIndex + 1
    End With

    InitializeDiskRAIDCreateTargetData = newMyCommandItemCollection
End Function
End Module
