''' <summary>
''' Fills one leaf node of the global tree NetCommandsVirtualListviewTrEE_ with the options of the
''' IPv6 delete-route command, writing each item straight into the tree at the fixed path 8, 6, 2, 6
''' under the caller's parentIndeX_. It sets Count and resizes the node's item array first, then the
''' node's flags, then builds each item in AddCommand and stores it in slots 0 to 4 in order. Each
''' step indexes into the tree without checking, so every level of that path must already exist
''' before the call. Indexes and syntax positions are literal numbers here rather than counters, so
''' they must be kept in step by hand.
''' </summary>
Module IPv6_IPv6_Delete_Route
    ''' <summary>
    ''' Fills the delete-route node in place under parentIndeX_ at sub-path 8, 6, 2, 6, with prefix,
    ''' interface, next hop, store and help.
    ''' </summary>
    Public Function InitializeNetshInterfaceIPv6IPv6DeleteRouteData(parentIndeX_ As Integer) As MyCommandItemCollection
        Dim DeleteRouteCollection_V1 As MyCommandItemCollection
        ' The first item fills this instance, and each later item starts from a fresh New
        ' MyCommandItem, so no property set for one option carries over to the next.
        Dim AddCommand As New MyCommandItem

        ' Count 5 must match the ReDim upper bound of 4 and the items at indexes 0 to 4.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Count = 5
        ' ReDim without Preserve drops any items this node held before.
        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(4)
        ' These flags take the same values as the list-built delete-DNS and delete-neighbor
        ' collections, so this node is set up the same way.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.IsEndOfBranch = True
        ' Starting at -1 keeps the selection below the first valid item index, 0.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        ' ParentName is set only on these tree-filled nodes; the list-built collections in the
        ' delete-DNS and delete-neighbor commands never set it.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.ParentName = "Netsh Interface IPv6 Delete Route"

        With AddCommand
            .Index = 0
            .DisplayName = "Prefix"
            .Switch = "prefix="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            ' Prefix and interface are both marked required. Next hop and store are not.
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Position 7 is the first option slot, the same start that the counter-based commands
            ' reach from 6 + 1.
            .SyntaxPosition = 7
        End With
        ' Slot 0 exists only because the ReDim above made upper bound 4; assigning past it would
        ' fail.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0) = AddCommand


        AddCommand = New MyCommandItem
        With AddCommand
            .Index = 1
            .DisplayName = "Interface"
            .Switch = "interface="
            .InputControlType = InputControlTypeEnum.TextBox
            .IsRequired = True
            ' Same value group 43 as the interface item of the delete-interface command.
            .SharedValuesGroupIndex = 43
            ' The NIC-name browse dialog is the same one used by the interface option of the
            ' delete-interface command.
            .BrowseDialogType = BrowseDialogTypeStruct.NicName
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 8
        End With
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1) = AddCommand

        ' Next hop does not set IsRequired, and because this is a new instance it stays at its
        ' default rather than the True set on the interface item.
        AddCommand = New MyCommandItem
        With AddCommand
            .Index = 2
            .DisplayName = "Next Hop"
            .Switch = "nexthop="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 9
        End With
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2) = AddCommand

        AddCommand = New MyCommandItem
        With AddCommand
            .Index = 3
            .DisplayName = "Store"
            .Switch = "store="
            ' The store choices are fixed here; unlike the delete-neighbor command, no
            ' IncrementComboIndex or SetComboBoxData call is used, so the slots are written by
            ' index.
            .InputControlType = InputControlTypeEnum.TextAndComboBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Upper bound 1 gives the two store choices, matching Count = 2.
            ReDim .ComboBoxItems.Item(1)
            .ComboBoxItems.Count = 2
            .ComboBoxItems.Item(0).DisplayName = "Until Next Boot (Active)"
            .ComboBoxItems.Item(0).Switch = "active"
            .ComboBoxItems.Item(1).DisplayName = "Persistent"
            .ComboBoxItems.Item(1).Switch = "persistent"
            .SyntaxPosition = 10
        End With
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(3) = AddCommand


        AddCommand = New MyCommandItem
        With AddCommand
            ' Help sets no input control or value joining; it only runs on double-click and is
            ' marked as the help item.
            .Index = 4
            .DisplayName = "Help"
            ' This help switch is "?", while delete-interface and delete-prefix-policy use "/?".
            .Switch = "?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            ' Positions run 7 to 11 in item order, so help stays last. Inserting an option means
            ' shifting every later position.
            .SyntaxPosition = 11
        End With
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(4) = AddCommand

        Return DeleteRouteCollection_V1

    End Function
End Module
