' Builds the leaf field list for automagic LUN creation: a required size text box and an ignore
' errors checkbox, both using globalItemGroup_1_BackgroundColoR_ as PermanentBgColor. The
' collection is marked IsEndOfBranch with ExtractDataOfSelectedItemOnly off. Positions come from
' one increment of the shared counter, after which only the local copy counts up.
Option Strict Off
Option Explicit On

Module DiskRAID_Create_LUN_Automagic
'    Set in the diskraid subsytem
'    Level 5
Function InitializeDiskRAIDCreateLUNAutomagicData() As MyCommandItemCollection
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
        ' Fields count up from the local base. With the counter at 13 on entry the base is 14,
        ' size gets 15 and noerr gets 16, while globalNextSyntaxPosition_ stays at 14.
        newmenuitemSyntaxPosition += 1

        newMyCommandItem.Index = currentCommandItemIndex
        newMyCommandItem.DisplayName = "size (megabytes)"
        newMyCommandItem.Switch = "size="
        newMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        newMyCommandItem.IsRequired = True
        newMyCommandItem.AutoQuote = True
        newMyCommandItem.ConcatenateTextValueToPrevText = True

        newMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        newMyCommandItem.SyntaxPosition = newmenuitemSyntaxPosition

        ReDim Preserve .Item(currentCommandItemIndex)

        ' Each item starts from InitializeMyCommandItem, is filled in, and is then stored whole in
        ' the newly grown slot.
        .Item(currentCommandItemIndex) = newMyCommandItem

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

        ' Two items end at index 1, so Count is 2.
        .Count = currentCommandItemIndex + 1
    End With

    InitializeDiskRAIDCreateLUNAutomagicData = newMyCommandItemCollection
End Function
End Module
