''' <summary>
''' Fills, in place, the node of the shared NetCommandsVirtualListviewTrEE_ reached from
''' parentIndeX_ through sub-collection slots 8, 6, 2 and 3 with three items for deleting an IPv6
''' interface: a required interface name, a store choice and help. The node's array is re-created
''' with upper bound 2 and its flags and ParentName are set. Each item is then built in AddCommand
''' and written to its fixed slot. Every line depends on that whole path already existing in the
''' tree, so the parent levels must be populated before this runs.
''' </summary>
Module IPv6_IPv6_Delete_Interface
    Public Function InitializeNetshInterfaceIPv6IPv6DeleteInterfaceData(parentIndeX_ As Integer) As MyCommandItemCollection
        Dim DeleteInterfaceCollection_V1 As MyCommandItemCollection
        Dim AddCommand As New MyCommandItem

        ' Count 3 and the ReDim upper bound 2 must agree, because the three fixed slot writes
        ' below fill exactly indices 0, 1 and 2.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).SubCommandsCollection.Item(3).SubCommandsCollection.Count = 3
        ' ReDim without Preserve discards any items this node already held, so a second call
        ' rebuilds the node rather than appending to it.
        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).SubCommandsCollection.Item(3).SubCommandsCollection.Item(2)
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).SubCommandsCollection.Item(3).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).SubCommandsCollection.Item(3).SubCommandsCollection.IsEndOfBranch = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).SubCommandsCollection.Item(3).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).SubCommandsCollection.Item(3).SubCommandsCollection.ParentName = "Netsh Interface IPv6 Delete Interface"

        ' Slot 0 holds the only required entry. Syntax positions here are fixed at 7, 8 and 9
        ' instead of being counted, so inserting an item means renumbering them and adjusting
        ' Count and the ReDim by hand.
        With AddCommand
            .Index = 0
            .DisplayName = "Interface"
            .Switch = "interface="
            .InputControlType = InputControlTypeEnum.TextBox
            .BrowseDialogType = BrowseDialogTypeStruct.NicName
            .SharedValuesGroupIndex = 43
            .AutoQuote = True
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0) = AddCommand

        ' Starting a new item keeps Interface fields such as IsRequired, BrowseDialogType and
        ' SharedValuesGroupIndex from carrying over into Store.
        AddCommand = New MyCommandItem
        With AddCommand
            .Index = 1
            .DisplayName = "Store"
            .Switch = "store="
            .InputControlType = InputControlTypeEnum.TextAndComboBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Upper bound 1 gives two combo slots, which matches Count 2 and the two entries
            ' written next.
            ReDim .ComboBoxItems.Item(1)
            .ComboBoxItems.Count = 2
            .ComboBoxItems.Item(0).DisplayName = "Until Next Boot (Active)"
            .ComboBoxItems.Item(0).Switch = "active"
            .ComboBoxItems.Item(1).DisplayName = "Persistent"
            .ComboBoxItems.Item(1).Switch = "persistent"
            .SyntaxPosition = 8
        End With
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).SubCommandsCollection.Item(3).SubCommandsCollection.Item(1) = AddCommand



        AddCommand = New MyCommandItem
        With AddCommand
            .Index = 2
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            ' Help sits last at syntax position 9, one after Store's 8.
            .SyntaxPosition = 9
        End With
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).SubCommandsCollection.Item(3).SubCommandsCollection.Item(2) = AddCommand

        Return DeleteInterfaceCollection_V1

    End Function
End Module
