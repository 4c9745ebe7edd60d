' Builds the two-entry, end-of-branch list under the WINS ping target at slot 11 of the ping list:
' a text field for a node, followed by a Help entry. It writes through the same path as the ping
' initializer and calls nothing else. It must run after the twelve-slot ping array has been
' allocated.
Imports Microsoft.Win32
Imports alnerel.Declarations

Module Diagnostics_Ping_Wins
    Public Function InitializeNetshDiagnosticsPingWinsData(ByVal parentIndeX_ As Int32) As MyCommandItemCollection
        ' Count 2 matches the upper bound of 1 on the next line, which gives slots 0 and 1. The
        ' two values must change together.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(11).SubCommandsCollection.Count = 2
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(11).SubCommandsCollection.Item = New MyCommandItem(1) {}
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(11).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        ' End of branch: both entries below are input or help items, and neither leads to a deeper
        ' list.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(11).SubCommandsCollection.IsEndOfBranch = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(11).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(11).SubCommandsCollection.ParentName = "Netsh Diagnostics Ping Wins"

        ' Each slot gets a new MyCommandItem before the With block sets its fields, so every field
        ' not named in the block starts at its default.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(11).SubCommandsCollection.Item(0) = New MyCommandItem
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(11).SubCommandsCollection.Item(0)
            .Index = 0
            .DisplayName = "Node"
            .InputControlType = InputControlTypeEnum.TextBox
            ' AutoQuote is set on the free-text Node field; the Help entry leaves it unset.
            .AutoQuote = 1
            .PermanentBgColor = GloBalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 5
        End With

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(11).SubCommandsCollection.Item(1) = New MyCommandItem
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(11).SubCommandsCollection.Item(1)
            .Index = 1
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = 1
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = 1
            ' Help takes the last syntax position, 6, one past Node's 5. A field inserted before
            ' Help would need Help's Index and position moved up.
            .SyntaxPosition = 6
        End With

    End Function
End Module
