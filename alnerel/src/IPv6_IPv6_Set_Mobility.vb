''' <summary>
''' Fills one fixed node of the shared command tree NetCommandsVirtualListviewTrEE_ with the five
''' parameter items of the set mobility command. The node is reached from the caller's parentIndeX_
''' through the child positions 8, 6, 9 and 3. Its child list is sized and flagged first, and then
''' each item is written in place by its slot, so the resize must come before any of the With
''' blocks. Each item carries a switch text, an input control kind and a SyntaxPosition that runs
''' from 7 to 11 in slot order.
''' </summary>
Module IPv6_IPv6_Set_Mobility


    ''' <summary>
    ''' Writes into the global tree instead of building a list of its own, so parentIndeX_ must
    ''' address a top-level entry whose nested children along the path 8, 6, 9, 3 already exist.
    ''' </summary>
    Public Function InitializeNetshInterfaceIPv6IPv6SetMobilityData(parentIndeX_ As Integer) As MyCommandItemCollection

        ' Count is 5 to match the array made on the next line: an upper bound of 5 - 1 = 4 gives
        ' slots 0 through 4, one for each item below.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(3).SubCommandsCollection.Count = 5
        ' ReDim without Preserve throws away any items already in this node, so a second call
        ' resets the list to five default entries before refilling them.
        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(3).SubCommandsCollection.Item(5 - 1)
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(3).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(3).SubCommandsCollection.IsEndOfBranch = True
        ' A selected index of -1 lies outside the slot range 0 to 4 created above.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(3).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(3).SubCommandsCollection.ParentName = "Netsh Interface IPv6 Set Mobility"


        ' do not change the sequence of subcommands, for they will be referred in netclass.vb
        ' do not change the sequence of subcommands, for they will be referred in netclass.vb
        Dim ABC As MyCommandItemCollection

        ' Each block targets a slot by literal index and sets .Index to the same number, so slot
        ' and Index stay equal; moving an item means changing both.
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0)
            .Index = 0
            .DisplayName = "Security"
            .Switch = "security="
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' An upper bound of 1 gives two combo entries, matching Count 2; each entry pairs a
            ' shown label with the value text for the switch, so Enable maps to enabled.
            .ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
            .ComboBoxItems.Count = 2
            .ComboBoxItems.Item(0).DisplayName = "Enable"
            .ComboBoxItems.Item(0).Switch = "enabled"
            .ComboBoxItems.Item(1).DisplayName = "Disable"
            .ComboBoxItems.Item(1).Switch = "disabled"
            ' SyntaxPosition is the slot number plus 7, so slot 0 is 7 and the next slot is 8.
            .SyntaxPosition = 7
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(3).SubCommandsCollection.Item(1)
            .Index = 1
            .DisplayName = "Binding CacheLimit"
            .Switch = "bindingcachelimit="
            ' This is a text box, so no ComboBoxItems array is created for this item.
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 8
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(3).SubCommandsCollection.Item(2)
            .Index = 2
            .DisplayName = "Correspondent Node"
            .Switch = "correspondentnode="
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
            .ComboBoxItems.Count = 2
            .ComboBoxItems.Item(0).DisplayName = "Enable"
            .ComboBoxItems.Item(0).Switch = "enabled"
            .ComboBoxItems.Item(1).DisplayName = "Disable"
            .ComboBoxItems.Item(1).Switch = "disabled"
            .SyntaxPosition = 9
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(3).SubCommandsCollection.Item(3)
            .Index = 3
            .DisplayName = "Store"
            .Switch = "store="
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Store uses the same two-entry layout, with active and persistent as its values.
            .ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
            .ComboBoxItems.Count = 2
            .ComboBoxItems.Item(0).DisplayName = "Until Next Boot (Active)"
            .ComboBoxItems.Item(0).Switch = "active"
            .ComboBoxItems.Item(1).DisplayName = "Persistent"
            .ComboBoxItems.Item(1).Switch = "persistent"
            .SyntaxPosition = 10
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(3).SubCommandsCollection.Item(4)
            .Index = 4
            .DisplayName = "Help"
            ' The help item sets no InputControlType or AutoQuote. It is marked by IsHelpItem and
            ' ExecuteOnDBLClick, uses the help background colour, and takes the last slot, 4, at
            ' position 11.
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 11
        End With


        Return ABC
    End Function


End Module
