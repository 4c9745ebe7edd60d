''' <summary>
''' Fills one node of the shared command tree NetCommandsVirtualListviewTrEE_ in place, for the
''' netsh interface ipv6 show privacy command. The node gets two items: a Store combo box that
''' chooses between the active and persistent values, and a Help item. SyntaxPosition 7 and 8 set
''' the order in which their switches follow each other.
''' </summary>
Module IPv6_IPv6_Show_Privacy

    ''' <summary>
    ''' Reaches the node through the fixed indexes 8, 6, 10 and 10 under parentIndeX_, so every
    ''' collection along that path must already hold those positions, or the indexing fails.
    ''' </summary>
    Public Function InitializeNetshInterfaceIPv6IPv6ShowPrivacyData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        '
        ' Netsh Interface IPv6 Show Privacy
        '
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(10).SubCommandsCollection.Count = 2
        ' ReDim without Preserve allocates slots 0 to 1 (upper bound 2 - 1) and discards anything
        ' stored at this node before, which keeps the array length equal to the Count set above.
        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(10).SubCommandsCollection.Item(2 - 1)
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(10).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(10).SubCommandsCollection.IsEndOfBranch = True
        ' -1 lies outside the valid slots 0 to 1, so the node starts with no item selected.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(10).SubCommandsCollection.CurrentlySelectedItemIndex = -1

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(10).SubCommandsCollection.ParentName = "Netsh Interface IPv6 Show Privacy"

        Dim x As New MyCommandItemCollection
        Dim y As MyCommandItem
        Dim I_ As MyCommandItem

        '
        ' Store
        '
        y = New MyCommandItem
        ' Index 0 matches slot 0, where this item is stored below.
        y.Index = 0
        y.DisplayName = "Store"
        y.Switch = "store="

        y.InputControlType = InputControlTypeEnum.ComboBox
        y.AutoQuote = True
        y.ConcatenateTextValueToPrevText = True
        y.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_

        '
        ' Sets the ComboBox's item index (comboItems array's index)...
        '
        y.ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
        ' The array created above has upper bound 1, so it holds two entries and Count 2 matches
        ' it. Each entry pairs a label shown to the user with the value written after store=.
        y.ComboBoxItems.Count = 2

        y.ComboBoxItems.Item(0).DisplayName = "Show information in Stack (Default)"
        y.ComboBoxItems.Item(0).Switch = "active"

        y.ComboBoxItems.Item(1).DisplayName = "Show Persistent Information"
        y.ComboBoxItems.Item(1).Switch = "persistent"

        y.SyntaxPosition = 7
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(10).SubCommandsCollection.Item(0) = y

        '
        ' Help "?"
        '
        I_ = New MyCommandItem
        ' Help takes the last slot (index 1) and the next syntax position (8), so it follows the
        ' store option.
        I_.Index = 1
        I_.DisplayName = "Help"
        I_.Switch = "?"
        I_.ExecuteOnDBLClick = True
        I_.PermanentBgColor = Declarations.globalHelpItemBackgroundColoR_
        I_.IsHelpItem = True
        I_.SyntaxPosition = 8
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(10).SubCommandsCollection.Item(1) = I_

        Return x

    End Function

End Module
