' Builds the two-entry menu for the delete branch, one entry for RepsFrom and one for Reps-To,
' each carrying the list made by its own child builder. The shared syntax position is raised for
' the whole build and lowered again before returning, so both entries and both child builders see
' the same raised value.
Option Strict On
Option Explicit On
Imports VB = Microsoft.VisualBasic

Module Initialize_RepAdmin_Delete_Data
    Public Function InitializeRepAdminDeleteData() As MyCommandItemCollection
        Dim CommandItemsCollection2 As New MyCommandItemCollection()

        CommandItemsCollection2.ExtractDataOfSelectedItemOnly = True

        ' -1 matches neither entry index (0 or 1), so no entry starts selected.
        CommandItemsCollection2.CurrentlySelectedItemIndex = -1
        Dim Item2 As MyCommandItem
        Dim ItemIndex As Int32 = -1

        globalNextSyntaxPosition_ += 1

        '     REPSFROM
        Item2 = InitializeMyCommandItem()
        ItemIndex += 1
        Item2.Index = ItemIndex
        Item2.DisplayName = "RepsFrom"
        Item2.Description = "Remove a RepsFrom attribute on the destination domain controller for the specified naming context."
        Item2.Switch = "/delete"
        Item2.SubCommandsCollection = InitializeRepAdminDeleteRepsFromData()

        Item2.SyntaxPosition = globalNextSyntaxPosition_
        ' ReDim Preserve grows the array by one slot and keeps earlier entries, so its length
        ' always equals ItemIndex + 1.
        ReDim Preserve CommandItemsCollection2.Item(ItemIndex)
        CommandItemsCollection2.Item(ItemIndex) = Item2

        '     REPS-TO
        Item2 = InitializeMyCommandItem()
        ItemIndex += 1
        Item2.Index = ItemIndex
        Item2.DisplayName = "Reps-To"
        Item2.Description = "Delete the Reps-To attribute on the domain controller for the specified naming context."
        Item2.Switch = "/delrepsto"
        ' Called while the global is still raised; moving it below the decrement would change the
        ' base that the child list numbers from.
        Item2.SubCommandsCollection = InitializeRepAdminDeleteRepsToData()
        Item2.SyntaxPosition = globalNextSyntaxPosition_
        ReDim Preserve CommandItemsCollection2.Item(ItemIndex)
        CommandItemsCollection2.Item(ItemIndex) = Item2

        ' Count is set by hand from the last index: 1 + 1 = 2.
        CommandItemsCollection2.Count = ItemIndex + 1

        globalNextSyntaxPosition_ -= 1

        Return CommandItemsCollection2
    End Function
End Module
