' Builds the leaf field list for striped LUN creation; the LUN menu calls it for its stripe, RAID
' and mirror entries. It returns four items in this order: required size, required drive numbers,
' stripe size and ignore errors. The collection is marked IsEndOfBranch with
' ExtractDataOfSelectedItemOnly off. Each call advances globalNextSyntaxPosition_ once and then
' numbers fields from a local copy. Because the LUN menu resets the counter before each call, all
' three calls number their fields from the same base.
Option Strict Off
Option Explicit On

Module DiskRAID_Create_LUN_Stripe
'    Set in the diskraid subsytem
'    Level 5
Function InitializeDiskRAIDCreateLUNStripeData() As MyCommandItemCollection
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
        ' Only the local position moves. With a base of 14, size, drives, stripesize and noerr get
        ' 15 to 18.
        newmenuitemSyntaxPosition += 1

        newMyCommandItem.Index = currentCommandItemIndex
        newMyCommandItem.DisplayName = "size (megabytes)"
        newMyCommandItem.Switch = "size="
        ' size and drives point at each other through DependencyPolicies.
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
        newMyCommandItem.DisplayName = "stripe size  (megabytes)"
        ' stripesize is the only text field in this list that does not set IsRequired.
        newMyCommandItem.Switch = "stripesize="
        newMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        newMyCommandItem.AutoQuote = True
        newMyCommandItem.ConcatenateTextValueToPrevText = True

        newMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        newMyCommandItem.SyntaxPosition = newmenuitemSyntaxPosition

        ReDim Preserve .Item(currentCommandItemIndex)

        .Item(currentCommandItemIndex) = newMyCommandItem

        newMyCommandItem = InitializeMyCommandItem()

        currentCommandItemIndex += 1
        ' noerr is a checkbox, so it sets neither AutoQuote nor ConcatenateTextValueToPrevText.
        newmenuitemSyntaxPosition += 1

        newMyCommandItem.Index = currentCommandItemIndex
        newMyCommandItem.DisplayName = "ignore errors"
        newMyCommandItem.Switch = "noerr"
        newMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox

        newMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        newMyCommandItem.SyntaxPosition = newmenuitemSyntaxPosition

        ReDim Preserve .Item(currentCommandItemIndex)

        .Item(currentCommandItemIndex) = newMyCommandItem

        ' Four items end at index 3, so Count is 4.
        .Count = currentCommandItemIndex + 1
    End With

    InitializeDiskRAIDCreateLUNStripeData = newMyCommandItemCollection
End Function
End Module
