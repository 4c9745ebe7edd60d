' Builds the LUN creation menu of five entries: simple, stripe, RAID, mirror and auto magic. Each
' entry gets the same syntax position and a sub-collection from a leaf builder. Stripe, RAID and
' mirror all call InitializeDiskRAIDCreateLUNStripeData, so each gets its own separately built
' list of size, drives, stripe size and ignore errors. Every child call moves
' globalNextSyntaxPosition_, which is why the counter is put back to this level's value before
' each entry.
Option Strict Off
Option Explicit On

Module DiskRAID_Create_LUN
'    Set in the diskraid subsytem
'    Level 2
Function InitializeDiskRAIDCreateLUNData() As MyCommandItemCollection
    Dim newMyCommandItemCollection As MyCommandItemCollection

    newMyCommandItemCollection.ExtractDataOfSelectedItemOnly = True

    newMyCommandItemCollection.CurrentlySelectedItemIndex = -1
    Dim currentCommandItemIndex As Integer = -1
    With newMyCommandItemCollection
        ' Take this level's position from the shared counter. The entries below reuse it rather
        ' than counting up, so all five sit at one position.
        globalNextSyntaxPosition_ += 1

        Dim newmenuitemSyntaxPosition As Integer
        newmenuitemSyntaxPosition = globalNextSyntaxPosition_

        currentCommandItemIndex += 1
        globalNextSyntaxPosition_ = newmenuitemSyntaxPosition


        ReDim Preserve .Item(currentCommandItemIndex)

        .Item(currentCommandItemIndex).DisplayName = "simple "
        .Item(currentCommandItemIndex).FullName = "Create a simple logical unit number (LUN)"
        .Item(currentCommandItemIndex).SyntaxPosition = newmenuitemSyntaxPosition
        .Item(currentCommandItemIndex).Switch = "simple"
        .Item(currentCommandItemIndex).Index = currentCommandItemIndex

        .Item(currentCommandItemIndex).SubCommandsCollection = DiskRAID_Create_LUN_Simple.InitializeDiskRAIDCreateLUNSimpleData

        currentCommandItemIndex += 1
        ' Undo the advance made by the simple builder, so the stripe builder starts from the same
        ' base instead of from where the previous subtree stopped.
        globalNextSyntaxPosition_ = newmenuitemSyntaxPosition

        ReDim Preserve .Item(currentCommandItemIndex)

        .Item(currentCommandItemIndex).DisplayName = "stripe"
        .Item(currentCommandItemIndex).FullName = "Create a striped logical unit number (LUN)"
        .Item(currentCommandItemIndex).SyntaxPosition = newmenuitemSyntaxPosition
        .Item(currentCommandItemIndex).Switch = "stripe"
        .Item(currentCommandItemIndex).Index = currentCommandItemIndex

        .Item(currentCommandItemIndex).SubCommandsCollection = DiskRAID_Create_LUN_Stripe.InitializeDiskRAIDCreateLUNStripeData

        currentCommandItemIndex += 1
        globalNextSyntaxPosition_ = newmenuitemSyntaxPosition

        ReDim Preserve .Item(currentCommandItemIndex)

        .Item(currentCommandItemIndex).DisplayName = "RAID"
        .Item(currentCommandItemIndex).FullName = "Create a striped logical unit number (LUN) with parity"
        .Item(currentCommandItemIndex).SyntaxPosition = newmenuitemSyntaxPosition
        .Item(currentCommandItemIndex).Switch = "raid"
        .Item(currentCommandItemIndex).Index = currentCommandItemIndex

        ' RAID reuses the stripe builder. The call runs again and advances the shared counter
        ' again, and the reset before the next entry undoes that advance.
        .Item(currentCommandItemIndex).SubCommandsCollection = DiskRAID_Create_LUN_Stripe.InitializeDiskRAIDCreateLUNStripeData

        currentCommandItemIndex += 1
        globalNextSyntaxPosition_ = newmenuitemSyntaxPosition

        ReDim Preserve .Item(currentCommandItemIndex)

        .Item(currentCommandItemIndex).DisplayName = "mirror"
        .Item(currentCommandItemIndex).FullName = "Create a mirrored logical unit number (LUN)"
        .Item(currentCommandItemIndex).SyntaxPosition = newmenuitemSyntaxPosition
        .Item(currentCommandItemIndex).Switch = "mirror"
        .Item(currentCommandItemIndex).Index = currentCommandItemIndex

        .Item(currentCommandItemIndex).SubCommandsCollection = DiskRAID_Create_LUN_Stripe.InitializeDiskRAIDCreateLUNStripeData

        currentCommandItemIndex += 1
        globalNextSyntaxPosition_ = newmenuitemSyntaxPosition

        ReDim Preserve .Item(currentCommandItemIndex)

        .Item(currentCommandItemIndex).DisplayName = "auto magic"
        .Item(currentCommandItemIndex).FullName = "Create a logical unit number (LUN) using the automagic hints currently in effect"
        .Item(currentCommandItemIndex).SyntaxPosition = newmenuitemSyntaxPosition
        .Item(currentCommandItemIndex).Switch = "automagic"
        .Item(currentCommandItemIndex).Index = currentCommandItemIndex

        ' The automagic builder differs from the stripe builder in having only size and ignore
        ' errors fields.
        .Item(currentCommandItemIndex).SubCommandsCollection = DiskRAID_Create_LUN_Automagic.InitializeDiskRAIDCreateLUNAutomagicData

        ' Five entries end at index 4, so Count is 5.
        .Count = currentCommandItemIndex + 1
    End With

    InitializeDiskRAIDCreateLUNData = newMyCommandItemCollection
End Function
End Module
