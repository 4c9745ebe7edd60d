''' <summary>
''' Fills, in place, the node of NetCommandsVirtualListviewTrEE_ reached from parentIndeX_ through
''' sub-collection slots 8, 6, 2 and 5 with three items for deleting an IPv6 prefix policy: a
''' required prefix, a store choice and help. It follows the delete-interface builder, differing in
''' the last path slot, the ParentName and the first item, which sets no browse dialog or shared
''' values group. The nested path must already exist before the call, since each line indexes
''' straight through it.
''' </summary>
Module IPv6_IPv6_Delete_PrefixPolicy
    Public Function InitializeNetshInterfaceIPv6IPv6DeletePrefixPolicyData(parentIndeX_ As Integer) As MyCommandItemCollection
        Dim DeletePrefixPolicyCollection_V1 As MyCommandItemCollection
        Dim AddCommand As New MyCommandItem

        ' Count 3 pairs with ReDim upper bound 2, and the fixed writes to slots 0, 1 and 2 rely on
        ' both.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SubCommandsCollection.Count = 3
        ' A ReDim without Preserve clears any earlier items at this node, so repeated calls
        ' replace the three entries rather than adding to them.
        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2)
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SubCommandsCollection.IsEndOfBranch = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SubCommandsCollection.ParentName = "Netsh Interface IPv6 Delete PrefixPolicy"

        ' Index values are written by hand and must equal the slot the item is stored in below,
        ' because nothing here derives one from the other.
        With AddCommand
            .Index = 0
            .DisplayName = "Prefix"
            .Switch = "prefix="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0) = AddCommand

        ' A fresh item keeps IsRequired from the prefix entry out of Store.
        AddCommand = New MyCommandItem
        With AddCommand
            .Index = 1
            .DisplayName = "Store"
            .Switch = "store="
            .InputControlType = InputControlTypeEnum.TextAndComboBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Two combo slots (upper bound 1) hold active and persistent, matching Count 2.
            ReDim .ComboBoxItems.Item(1)
            .ComboBoxItems.Count = 2
            .ComboBoxItems.Item(0).DisplayName = "Until Next Boot (Active)"
            .ComboBoxItems.Item(0).Switch = "active"
            .ComboBoxItems.Item(1).DisplayName = "Persistent"
            .ComboBoxItems.Item(1).Switch = "persistent"
            .SyntaxPosition = 8
        End With
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1) = AddCommand



        ' Help sits last at syntax position 9, one after Store's 8, and fills the final slot the
        ' ReDim created.
        AddCommand = New MyCommandItem
        With AddCommand
            .Index = 2
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 9
        End With
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2) = AddCommand

        Return DeletePrefixPolicyCollection_V1

    End Function
End Module
