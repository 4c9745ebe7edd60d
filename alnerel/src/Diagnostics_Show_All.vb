' Defines the two-entry, end-of-branch list at slot 1 under slot 4 of slot 4 of the chosen root
' entry: a display-mode choice and Help. It matches the Show Adapter list without the adapter
' field, so both indexes and syntax positions shift down by one. Display is at index 0 and
' position 5, and Help is at index 1 and position 6. The enclosing collection must already hold
' slot 1 before this runs.
Imports Microsoft.Win32
Imports alnerel.Declarations

Module Diagnostics_Show_All
    Public Function InitializeNetshDiagnosticsShowAllData(ByVal parentIndeX_ As Int32) As MyCommandItemCollection
        ' Count 2 agrees with the upper bound of 1 on the next line, and the two must change
        ' together.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.Count = 2
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.Item = New MyCommandItem(1) {}
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.IsEndOfBranch = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.ParentName = "Netsh Diagnostics Show All"
        ' The item is created before the With block, so the block's assignments, including the
        ' ReDim of its combo list, act on a fresh entry.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0) = New MyCommandItem
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0)
            .Index = 0
            .DisplayName = "Display"
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = 1
            .PermanentBgColor = GloBalItemGroup_1_BackgroundColoR_
            ' ReDim to an upper bound of 1 yields two combo slots, and Count 2 below is set by
            ' hand to match. The /v and /p pair repeats the Show Adapter choices exactly.
            ReDim .ComboBoxItems.Item(1)
            .ComboBoxItems.Count = 2
            .ComboBoxItems.Item(0).DisplayName = "Show All (Verbose Mode)"
            .ComboBoxItems.Item(0).Switch = "/v"
            .ComboBoxItems.Item(1).DisplayName = "Only Fields with Values (Property Mode)"
            .ComboBoxItems.Item(1).Switch = "/p"
            ' Position 5 here, whereas the identical Display field in Show Adapter sits at 6,
            ' after the adapter name.
            .SyntaxPosition = 5
        End With

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1) = New MyCommandItem
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1)
            .Index = 1
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = 1
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = 1
            ' Help keeps the final position, 6, directly after Display, and like the other Help
            ' entries it uses the fixed switch /?.
            .SyntaxPosition = 6
        End With

    End Function
End Module
