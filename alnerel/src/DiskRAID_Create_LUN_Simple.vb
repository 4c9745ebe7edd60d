' Builds the leaf field list for a simple LUN: required size and drive number text boxes and an
' ignore errors checkbox. The collection is marked IsEndOfBranch with
' ExtractDataOfSelectedItemOnly off. One increment of globalNextSyntaxPosition_ gives the base,
' and each field takes the next local position. The three fields therefore sit at base+1, base+2
' and base+3 while the shared counter stays at the base.
Option Strict Off
Option Explicit On

Module DiskRAID_Create_LUN_Simple
'    Set in the diskraid subsytem
'    Level 5
Function InitializeDiskRAIDCreateLUNSimpleData() As MyCommandItemCollection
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
        newMyCommandItem.DisplayName = "size (megabytes)"
        newMyCommandItem.Switch = "size="
        ' The size and drives fields each name the other's switch in DependencyPolicies, which
        ' ties the two fields together.
        newMyCommandItem.DependencyPolicies = "drives=^14~0"
        newMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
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
        newMyCommandItem.DisplayName = "drive numbers"
        ' Switches for text fields end in '=' and set AutoQuote and
        ' ConcatenateTextValueToPrevText. Checkbox switches such as noerr are bare words and set
        ' neither flag.
        newMyCommandItem.Switch = "drives="
        newMyCommandItem.DependencyPolicies = "size=^14~0"
        newMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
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
        newMyCommandItem.DisplayName = "ignore errors"
        newMyCommandItem.Switch = "noerr"
        ' ignore errors does not set IsRequired, so it keeps whatever InitializeMyCommandItem
        ' gives.
        newMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox

        newMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        newMyCommandItem.SyntaxPosition = newmenuitemSyntaxPosition

        ReDim Preserve .Item(currentCommandItemIndex)

        .Item(currentCommandItemIndex) = newMyCommandItem

        ' Three fields end at index 2, so Count is 3.
        .Count = currentCommandItemIndex + 1
    End With

    InitializeDiskRAIDCreateLUNSimpleData = newMyCommandItemCollection
End Function
End Module
