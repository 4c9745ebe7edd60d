''' <summary>
''' Fills the ten parameter entries of one leaf command node for adding an IPv6 route, reached
''' through the fixed child path 8, 6, 1, 4 beneath the tree item at parentIndeX_, so every node on
''' that path must already exist when this runs. The node header is set first, sizing the item array
''' from Count, and only then is each slot from 0 to 9 configured, so the header block must run
''' before any item block. Each entry pairs a display label with a command-line switch, an input
''' control kind and a SyntaxPosition that rises from 7 to 16 in slot order. Required entries, fixed
''' combo choices and a closing help entry are all declared here.
''' </summary>
Module IPv6_IPv6_Add_Route
    Public Function InitializeNetshInterfaceIPv6IPv6AddRouteData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection
            ' Count drives the array size on the next line: ReDim with Count - 1 gives upper bound
            ' 9, so slots 0 through 9, and Count must change together with the number of item
            ' blocks below.
            .Count = 10
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1 '  no item is selected initially for commands
            .ParentName = "Netsh Interface IPv6 Add Route"
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0)
            ' Index repeats the slot number in the array, and each block below keeps the two
            ' equal, from 0 for slot 0 up to 9 for the help slot.
            .Index = 0
            .DisplayName = "Prefix"
            .Switch = "prefix="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            ' Only Prefix and Interface are flagged IsRequired in this node; every other parameter
            ' leaves it unset.
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' SyntaxPosition starts at 7 here and rises by one per slot, reaching 16 on the help
            ' entry, so keeping that sequence unbroken means a new parameter shifts every later
            ' value.
            .SyntaxPosition = 7
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1)
            .Index = 1
            .DisplayName = "Interface"
            .Switch = "interface="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            ' Unlike the other text entries here, Interface also gets a NIC-name browse dialog;
            ' the same parameter in the v6v4 tunnel node has neither the dialog nor a shared
            ' values group.
            .BrowseDialogType = BrowseDialogTypeStruct.NicName
            .SharedValuesGroupIndex = 43 ' nic shared values
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 8
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2)
            .Index = 2
            ' Next Hop, Site Prefix Length and Metric are plain optional text boxes with no combo
            ' list or browse dialog.
            .DisplayName = "Next Hop"
            .Switch = "nexthop="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 9
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3)
            .Index = 3
            .DisplayName = "Site Prefix Length"
            .Switch = "siteprefixlength="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 10
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4)
            .Index = 4
            .DisplayName = "Metric"
            .Switch = "metric="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 11
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item(5)
            .Index = 5
            .DisplayName = "Publish"
            .Switch = "publish="
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            With .ComboBoxItems
                ' ReDim takes the upper bound, so Item(2) yields three elements for the three
                ' choices, and Count on the next line must be the same 3.
                ReDim .Item(2) '  3 combo results here
                .Count = 3
                .Item(0).DisplayName = "Publish"
                ' Each combo Switch holds only the bare value word ("yes", "age", "no"), while the
                ' "publish=" part stays on the item's own Switch.
                .Item(0).Switch = "yes"
                .Item(1).DisplayName = "Publish with decreasing lifetimes"
                .Item(1).Switch = "age"
                .Item(2).DisplayName = "Dont Publish"
                .Item(2).Switch = "no"
            End With
            .SyntaxPosition = 12
        End With


        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item(6)
            .Index = 6
            .DisplayName = "Valid Life Time"
            .Switch = "validlifetime="
            ' TextAndComboBox pairs free text with a combo list, which here holds the single
            ' Infinite choice.
            .InputControlType = InputControlTypeEnum.TextAndComboBox

            .AutoQuote = True

            ' The combo array is replaced by one element at index 0, and IncrementComboIndex
            ' supplies the index for both writes below, so it has to yield 0 here or those writes
            ' fall outside this one-slot array.
            .ComboBoxItems.Item = New MyComboBoxItemStruct(0) {}
            .ComboBoxItems.Count = 1
            IncrementComboIndex(True, True)
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Infinite"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "infinite"

            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 13
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item(7)
            .Index = 7
            .DisplayName = "Preferred Life Time"
            .Switch = "preferredlifetime="
            .InputControlType = InputControlTypeEnum.TextAndComboBox

            .ComboBoxItems.Item = New MyComboBoxItemStruct(0) {}
            .ComboBoxItems.Count = 1
            ' same as preceding item
            IncrementComboIndex(True, True)
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Infinite"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "infinite"

            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 14
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item(8)
            .Index = 8
            .DisplayName = "Store"
            .Switch = "store="
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            With .ComboBoxItems
                ReDim .Item(1) ' 2 combo results here
                .Count = 2
                ' Only "active" and "persistent" are offered as store values, and the v6v4 tunnel
                ' node offers the same pair.
                .Item(0).DisplayName = "Until Next Boot (Active)"
                .Item(0).Switch = "active"
                .Item(1).DisplayName = "Persistent"
                .Item(1).Switch = "persistent"
            End With
            .SyntaxPosition = 15
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item(9)
            .Index = 9
            .DisplayName = "Help"
            ' The help entry sends "?" as its switch, runs on double-click and takes the help
            ' background colour instead of the group-1 colour; it sets no input control, AutoQuote
            ' or concatenation flag.
            .Switch = "?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 16
        End With

    End Function 'InitializeNetshInterfaceIPv6IPv6AddRouteData
End Module
