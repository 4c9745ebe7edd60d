''' <summary>
''' Fills the three-entry node reached from parentIndeX_ through children 8, 6, 9, 7 of the shared
''' command tree, the sibling just after the node the route builder fills. The node header is
''' written first. Two combo parameters and a help item are then configured and stored in slots 0 to
''' 2, with SyntaxPosition 7 to 9. Both combo parameters offer the same three keywords: default,
''' enabled and disabled.
''' </summary>
Module IPv6_IPv6_Set_State

    Public Function InitializeNetshInterfaceIPv6IPv6SetStateData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        ' Count 3 must agree with the ReDim upper bound of 3 - 1 below and with the three slot
        ' assignments at the end.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(7).SubCommandsCollection.Count = 3
        ' Without Preserve, ReDim replaces the node's array, so anything stored there before this
        ' call is lost.
        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(7).SubCommandsCollection.Item(3 - 1)
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(7).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(7).SubCommandsCollection.IsEndOfBranch = True
        ' With only slots 0 to 2 filled, -1 matches no item and leaves the node unselected.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(7).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(7).SubCommandsCollection.ParentName = "Netsh Interface IPv6 Set State"

        Dim create6over4interfaces As New MyCommandItem
        Dim v4Compatibility As New MyCommandItem
        Dim help As New MyCommandItem

        With create6over4interfaces
            .Index = 0
            .DisplayName = "Create 6 over 4 Interfaces"
            .Switch = "6over4="
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' An upper bound of 2 gives three combo slots to match Count 3. The entries run
            ' default, enabled, disabled, so index 1 carries the keyword enabled even though its
            ' label reads Enable.
            ReDim .ComboBoxItems.Item(2)
            .ComboBoxItems.Count = 3
            .ComboBoxItems.Item(0).DisplayName = "Default"
            .ComboBoxItems.Item(0).Switch = "default"
            .ComboBoxItems.Item(1).DisplayName = "Enable"
            .ComboBoxItems.Item(1).Switch = "enabled"
            .ComboBoxItems.Item(2).DisplayName = "Disable"
            .ComboBoxItems.Item(2).Switch = "disabled"
            .SyntaxPosition = 7
        End With

        With v4Compatibility
            .Index = 1
            .DisplayName = "v4 Compatibility"
            .Switch = "v4compat="
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' This is the same three-slot list as for 6over4, written out separately with literal
            ' indices. A change to one list does not carry over to the other.
            ReDim .ComboBoxItems.Item(2)
            .ComboBoxItems.Count = 3
            .ComboBoxItems.Item(0).DisplayName = "Default"
            .ComboBoxItems.Item(0).Switch = "default"
            .ComboBoxItems.Item(1).DisplayName = "Enable"
            .ComboBoxItems.Item(1).Switch = "enabled"
            .ComboBoxItems.Item(2).DisplayName = "Disable"
            .ComboBoxItems.Item(2).Switch = "disabled"
            .SyntaxPosition = 8
        End With

        With help
            .Index = 2
            .DisplayName = "Help"
            .Switch = "?"
            ' The help item has no AutoQuote or concatenation setting and uses the help background
            ' colour.
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 9
        End With

        ' Each slot receives the item whose Index matches it (0, 1, 2). A fourth item would need a
        ' new Count, a new ReDim bound and an assignment here.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0) = create6over4interfaces
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(7).SubCommandsCollection.Item(1) = v4Compatibility
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(7).SubCommandsCollection.Item(2) = help


    End Function

End Module
