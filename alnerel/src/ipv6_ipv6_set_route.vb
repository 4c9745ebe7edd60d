''' <summary>
''' Fills the ten-parameter node of the shared command tree reached from parentIndeX_ through the
''' fixed child path 8, 6, 9, 6. It writes straight into that node instead of building a separate
''' collection the way the sub-interface and Teredo builders do. The node's header is written first:
''' count, array size, branch flags, selection and parent name. Ten MyCommandItem values are then
''' configured one at a time and stored in slots 0 to 9. Each item's Index equals its slot, and
''' SyntaxPosition rises from 7 to 16 in the same order. Every node along the path must already
''' exist, because each step indexes into an existing SubCommandsCollection.
''' </summary>
Module IPv6_IPv6_Set_Route

    Public Function InitializeNetshInterfaceIPv6IPv6SetRouteData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        ' Count is set to 10 and the array below gets an upper bound of 10 - 1. The two must
        ' change together, and the ten assignments at the end fill exactly slots 0 to 9.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(6).SubCommandsCollection.Count = 10
        ' VB ReDim takes the upper bound, not the length, so Item(10 - 1) yields ten slots.
        ' Without Preserve it replaces whatever array the node held, so every call rebuilds the
        ' list from scratch.
        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10 - 1)
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(6).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(6).SubCommandsCollection.IsEndOfBranch = True
        ' The stored slots run from 0 to 9, so -1 matches no item and the node starts with nothing
        ' selected.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(6).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(6).SubCommandsCollection.ParentName = "Netsh Interface IPv6 Set Route"

        ' The ten locals are only configured here and copied into the tree by the assignments at
        ' the end. An item set up here but left out of those assignments never reaches the node.
        Dim prefix As New MyCommandItem
        Dim interface_ As New MyCommandItem
        Dim nexthop As New MyCommandItem
        Dim siteprefixlength As New MyCommandItem
        Dim metric As New MyCommandItem
        Dim publish As New MyCommandItem
        Dim validlifetime As New MyCommandItem
        Dim preferredlifetime As New MyCommandItem
        Dim store As New MyCommandItem
        Dim help As New MyCommandItem

        With prefix
            .Index = 0
            .DisplayName = "Prefix"
            .Switch = "prefix="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            ' Prefix and interface are the only two items in this node marked IsRequired; the
            ' other eight parameters leave it unset.
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' SyntaxPosition starts at 7 and rises by one per item. The counter-based builders in
            ' the other files reach the same 7 after their first increment from 6.
            .SyntaxPosition = 7
        End With

        With interface_
            .Index = 1
            .DisplayName = "Interface"
            .Switch = "interface="
            .InputControlType = InputControlTypeEnum.TextBox
            ' Of the ten items, only the interface is given a browse dialog (NicName) and a
            ' SharedValuesGroupIndex.
            .BrowseDialogType = BrowseDialogTypeStruct.NicName
            .SharedValuesGroupIndex = 43
            .IsRequired = True
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 8
        End With

        With nexthop
            .Index = 2
            .DisplayName = "Next Hop"
            .Switch = "nexthop="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 9
        End With

        With siteprefixlength
            .Index = 3
            .DisplayName = "SitePrefixLength"
            .Switch = "siteprefixlength="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 10
        End With

        With metric
            .Index = 4
            .DisplayName = "Metric"
            .Switch = "metric="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 11
        End With

        With publish
            .Index = 5
            .DisplayName = "Publish"
            .Switch = "publish="
            .InputControlType = InputControlTypeEnum.ComboBox
            ' All nine non-help items set AutoQuote, ConcatenateTextValueToPrevText and the group
            ' 1 background colour; only the help item differs.
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

            ' An upper bound of 2 gives three combo slots, and Count is set to 3 to match. Each
            ' entry pairs a label in DisplayName with a netsh keyword in Switch, so slot 1 shows
            ' the decreasing-lifetimes label but carries the keyword age.
            ReDim .ComboBoxItems.Item(2)
            .ComboBoxItems.Count = 3
            .ComboBoxItems.Item(0).DisplayName = "Publish"
            .ComboBoxItems.Item(0).Switch = "yes"
            .ComboBoxItems.Item(1).DisplayName = "Publish with decreasing lifetimes"
            .ComboBoxItems.Item(1).Switch = "age"
            .ComboBoxItems.Item(2).DisplayName = "Dont Publish"
            .ComboBoxItems.Item(2).Switch = "no"
            .SyntaxPosition = 12
        End With

        With validlifetime
            .Index = 6
            .DisplayName = "Valid Life Time"
            .Switch = "validlifetime="
            ' This item is declared TextAndComboBox with a single combo entry. ReDim Item(0)
            ' creates exactly one slot and Count is 1, so both IncrementComboIndex results used
            ' below must be 0 to stay inside the array.
            .InputControlType = InputControlTypeEnum.TextAndComboBox
            ReDim .ComboBoxItems.Item(0)
            .ComboBoxItems.Count = 1
            ' Each combo slot index comes from IncrementComboIndex rather than a literal. One call
            ' with True as the first argument precedes the writes, and every write passes False.
            IncrementComboIndex(True, True)
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Infinite"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "infinite"
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 13
        End With

        With preferredlifetime
            .Index = 7
            .DisplayName = "Preferred Life Time"
            .Switch = "preferredlifetime="
            .InputControlType = InputControlTypeEnum.TextAndComboBox
            ' This mirrors validlifetime: one slot, Count 1 and the single infinite keyword.
            ReDim .ComboBoxItems.Item(0)
            .ComboBoxItems.Count = 1
            IncrementComboIndex(True, True)
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Infinite"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "infinite"
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 14
        End With

        With store
            .Index = 8
            .DisplayName = "Store"
            .Switch = "store="
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Two slots hold active and persistent. They are filled with literal indices, while
            ' the sub-interface store list gets its indices from IncrementComboIndex.
            ReDim .ComboBoxItems.Item(1)
            .ComboBoxItems.Count = 2
            .ComboBoxItems.Item(0).DisplayName = "Until Next Boot (Active)"
            .ComboBoxItems.Item(0).Switch = "active"
            .ComboBoxItems.Item(1).DisplayName = "Persistent"
            .ComboBoxItems.Item(1).Switch = "persistent"
            .SyntaxPosition = 15
        End With

        With help
            .Index = 9
            .DisplayName = "Help"
            .Switch = "?"
            ' The help item carries only the ? switch and runs on double-click. It sets neither
            ' AutoQuote nor ConcatenateTextValueToPrevText, and it uses the help background colour
            ' instead of the group colour.
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 16
        End With

        ' Slot number, Index and declaration order agree throughout, from prefix at 0 to help at
        ' 9. To add a parameter, raise Count and the ReDim bound at the top, give the item the
        ' next Index and SyntaxPosition, and add its assignment here.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0) = prefix
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1) = interface_
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2) = nexthop
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(6).SubCommandsCollection.Item(3) = siteprefixlength
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(6).SubCommandsCollection.Item(4) = metric
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5) = publish
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(6).SubCommandsCollection.Item(6) = validlifetime
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(6).SubCommandsCollection.Item(7) = preferredlifetime
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(6).SubCommandsCollection.Item(8) = store
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9) = help
    End Function

End Module
