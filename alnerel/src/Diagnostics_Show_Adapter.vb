' Defines the three-entry, end-of-branch list at slot 0 under slot 4 of slot 4 of the chosen root
' entry: an adapter name, a display-mode choice, and Help. Indexes run 0, 1, 2 and syntax
' positions run 5, 6, 7, both in slot order. The enclosing collection must already hold slot 0
' before this runs, because the first line indexes it.
Imports Microsoft.Win32
Imports alnerel.Declarations

Module Diagnostics_Show_Adapter
    Public Function InitializeNetshDiagnosticsShowAdapterData(ByVal parentIndeX_ As Int32) As MyCommandItemCollection
        ' Count 3 matches the upper bound of 2 on the next line, which gives slots 0, 1 and 2.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Count = 3
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item = New MyCommandItem(2) {}
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.IsEndOfBranch = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.ParentName = "Netsh Diagnostics Show Adapter"

        ' Creating the item before the With block means every field the block does not set starts
        ' at its default.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0) = New MyCommandItem
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0)
            .Index = 0
            .DisplayName = "Adapter"
            .InputControlType = InputControlTypeEnum.TextBox
            ' Of the shown entries, only this Adapter field sets a BrowseDialogType. The Display
            ' list under Show All has no adapter field at all.
            .BrowseDialogType = BrowseDialogTypeStruct.NicName
            .AutoQuote = 1
            .PermanentBgColor = GloBalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 5
        End With

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1) = New MyCommandItem
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1)
            .Index = 1
            .DisplayName = "Display"
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = 1
            .PermanentBgColor = GloBalItemGroup_1_BackgroundColoR_
            ' ReDim with an upper bound of 1 creates two combo items, indexes 0 and 1, and
            ' discards any earlier ones. Count is then set to 2 by hand to match.
            ReDim .ComboBoxItems.Item(1)
            .ComboBoxItems.Count = 2
            ' Each choice pairs a visible label with its switch: item 0 gives /v and item 1 gives
            ' /p. Show All defines the same two choices in the same order.
            .ComboBoxItems.Item(0).DisplayName = "Show All (Verbose Mode)"
            .ComboBoxItems.Item(0).Switch = "/v"
            .ComboBoxItems.Item(1).DisplayName = "Only Fields with Values (Property Mode)"
            .ComboBoxItems.Item(1).Switch = "/p"
            ' Display sits at position 6, after the adapter name at 5. In the Show All list, the
            ' same Display field takes position 5 because that list has no adapter field.
            .SyntaxPosition = 6
        End With

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2) = New MyCommandItem
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2)
            .Index = 2
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = 1
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = 1
            ' Help keeps the last position, 7, and Index 2. Adding a field before it would require
            ' shifting both numbers, and the array bound and Count above.
            .SyntaxPosition = 7
        End With

    End Function
End Module
