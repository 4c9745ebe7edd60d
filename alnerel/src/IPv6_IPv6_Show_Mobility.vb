''' <summary>
''' Fills the global command tree node for netsh interface IPv6 "show mobility", reached from
''' parentIndeX_ through sub-collection slots 8, 6, 10 and 7. It resets the node's Count and item
''' array to two slots. It then stores a store selector at slot 0 with syntax position 7, and a help
''' item at slot 1 with syntax position 8. Indexes and positions are literals, so adding an item
''' means changing Count, the ReDim bound and each later Index together.
''' </summary>
Module IPv6_IPv6_Show_Mobility
    Public Function InitializeNetshInterfaceIPv6IPv6ShowMobilityData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        ' Count 2 pairs with ReDim upper bound 1 below. This node at slot 7 sits beside the show
        ' joins node at slot 6 under the same parent path.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(7).SubCommandsCollection.Count = 2
        ' Without Preserve, any items stored in this node earlier are discarded.
        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(7).SubCommandsCollection.Item(1)
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(7).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(7).SubCommandsCollection.IsEndOfBranch = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(7).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(7).SubCommandsCollection.ParentName = "Netsh Interface IPv6 Show Mobility"

        Dim mcHelp_cmdItem As New MyCommandItem,
               mcmdItem As MyCommandItem
        mcmdItem = New MyCommandItem

        With mcmdItem
            .Index = 0
            .DisplayName = "Store"
            .Switch = "store="
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Two entries, indexes 0 and 1, are written directly, and Count 2 must match this
            ' array length.
            .ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
            .ComboBoxItems.Count = 2
            .ComboBoxItems.Item(0).DisplayName = "Show information in Stack (Default)"
            .ComboBoxItems.Item(0).Switch = "active"
            .ComboBoxItems.Item(1).DisplayName = "Show Persistent Information"
            .ComboBoxItems.Item(1).Switch = "persistent"

            .SyntaxPosition = 7
        End With
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0) = mcmdItem


        mcHelp_cmdItem = New MyCommandItem
        'help
        With mcHelp_cmdItem
            .Index = 1
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 8
        End With
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(7).SubCommandsCollection.Item(1) = mcHelp_cmdItem

        ' The result variable is not assigned here, and the data sits in the tree node filled
        ' above.
        Return InitializeNetshInterfaceIPv6IPv6ShowMobilityData
    End Function

End Module
