''' <summary>
''' Builds the "Netsh Diagnostics" level of the shared NetCommandsVirtualListviewTrEE_ tree, stored
''' in slot 4 of the SubCommandsCollection under the item at parentIndeX_. It allocates six entries,
''' sets the collection's selection state, then fills entries 0 to 5 in order. Connect, Ping and
''' Show each call their own module's initializer right after their fields are set, passing the same
''' parentIndeX_. The array must exist before those calls, because Diagnostics_Show writes into
''' entry 4 of it.
''' </summary>
Module Diagnostics
    'netsh Diagnostics
    Public Function InitializeNetshDiagnosticsData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        'INITIALIZE DIAGNOSTICS COLLECTION.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item = New MyCommandItem(5) {}
        ' Count must match the array just allocated: New MyCommandItem(5) {} has indices 0 through
        ' 5, which is six entries, so adding an entry means raising both.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Count = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.ExtractDataOfSelectedItemOnly = True
        ' -1 matches none of the indices 0 to 5, so no entry starts selected.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.ParentName = "Netsh Diagnostics"

        ' Every entry here uses SyntaxPosition 3, one lower than the 4 used by the Show entries
        ' one level down.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).DisplayName = "Connect"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).Switch = "connect"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SyntaxPosition = 3
        ' Index repeats the entry's slot in the array, so keep the two equal if entries are
        ' reordered.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).Index = 0
        ' Runs only after Connect's own fields are written, and receives just parentIndeX_, not
        ' the entry.
        Diagnostics_Connect.InitializeNetshDiagnosticsConnectData(parentIndeX_)

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).DisplayName = "Dump"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).Switch = "dump"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SyntaxPosition = 3
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).Index = 1
        ' Dump and GUI are flagged both to run on double-click and as leaves; Connect, Ping and
        ' Show set neither flag and instead call an initializer.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).ExecuteOnDBLClick = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).IsLeaf = True

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).DisplayName = "GUI"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).FullName = "Graphical User Interface"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).Switch = "gui"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SyntaxPosition = 3
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).Index = 2
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).ExecuteOnDBLClick = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).IsLeaf = True

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).DisplayName = "Ping"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).Switch = "ping"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SyntaxPosition = 3
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).Index = 3
        Diagnostics_Ping.InitializeNetshDiagnosticsPingData(parentIndeX_)

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).DisplayName = "Show"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).Switch = "show"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SyntaxPosition = 3
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).Index = 4
        ' Diagnostics_Show writes into SubCommandsCollection.Item(4) of this collection, so Show
        ' must stay at slot 4 or its subtree lands on another entry.
        Diagnostics_Show.InitializeNetshDiagnosticsShowData(parentIndeX_)

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(5).DisplayName = "Help"
        ' Help's switch is "?"; it runs on double-click but, unlike Dump and GUI, is not flagged
        ' IsLeaf.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(5).Switch = "?"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(5).SyntaxPosition = 3
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(5).Index = 5
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(5).ExecuteOnDBLClick = True

    End Function
End Module
