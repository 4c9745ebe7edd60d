''' <summary>
''' Fills one fixed node of the shared tree NetCommandsVirtualListviewTrEE_ with the nine parameter
''' items of the set privacy command. The node is reached from parentIndeX_ through the child
''' positions 8, 6, 9 and 5. Sizing and flagging the node's array must come first, because every
''' later block writes into a slot of that array by literal index. The list holds a State combo,
''' five text items, a Store combo and a help item. Their SyntaxPosition values run from 7 to 15 in
''' slot order.
''' </summary>
Module IPv6_IPv6_Set_Privacy


    ''' <summary>
    ''' The children along the path 8, 6, 9, 5 under parentIndeX_ must already exist; this node is
    ''' overwritten in place rather than returned as a new list.
    ''' </summary>
    Public Function InitializeNetshInterfaceIPv6IPv6SetPrivacyData(parentIndeX_ As Integer) As MyCommandItemCollection

        ' Count 9 pairs with an upper bound of 9 - 1 = 8 on the next line, which makes slots 0 to
        ' 8; adding an item means raising both and adding a matching With block.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(5).SubCommandsCollection.Count = 9
        ' ReDim without Preserve discards any items already here, so repeated calls always start
        ' from nine default entries.
        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(5).SubCommandsCollection.Item(9 - 1)
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(5).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(5).SubCommandsCollection.IsEndOfBranch = True
        ' -1 lies outside the slot range 0 to 8, so it matches no item.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(5).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(5).SubCommandsCollection.ParentName = "Netsh Interface IPv6 Set Privacy"


        ' do not change the sequence of subcommands, for they will be referred in netclass.vb
        ' do not change the sequence of subcommands, for they will be referred in netclass.vb
        Dim ABC As MyCommandItemCollection

        ' In every block the literal slot, .Index and SyntaxPosition move together: position =
        ' slot + 7, so slot 0 is 7 and slot 8 is 15.
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0)
            .Index = 0
            .DisplayName = "State"
            .Switch = "state="
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' An upper bound of 1 gives two entries, matching Count 2; Enable sends enabled and
            ' Disable sends disabled.
            .ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
            .ComboBoxItems.Count = 2
            .ComboBoxItems.Item(0).DisplayName = "Enable"
            .ComboBoxItems.Item(0).Switch = "enabled"
            .ComboBoxItems.Item(1).DisplayName = "Disable"
            .ComboBoxItems.Item(1).Switch = "disabled"
            .SyntaxPosition = 7
        End With

        ' This is the first of five text items in slots 1 to 5. None of them sets IsRequired, and
        ' all of them set AutoQuote and ConcatenateTextValueToPrevText like the combo items.
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1)
            .Index = 1
            .DisplayName = "Maximum DAD Attempts"
            .Switch = "maxdadattempts="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Positions continue one per slot: slot 1 is 8, and the text items end at slot 5,
            ' position 12.
            .SyntaxPosition = 8
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2)
            .Index = 2
            .DisplayName = "Maximum Valid Life Time"
            .Switch = "maxvalidlifetime="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 9
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3)
            .Index = 3
            .DisplayName = "Maximum Preferred Life Time"
            .Switch = "maxpreferredlifetime="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 10
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(5).SubCommandsCollection.Item(4)
            .Index = 4
            .DisplayName = "Regenerate Time"
            .Switch = "regeneratetime="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 11
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(5).SubCommandsCollection.Item(5)
            .Index = 5
            .DisplayName = "Maximum Random Time"
            .Switch = "maxrandomtime="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 12
        End With

        ' Random Time follows Maximum Random Time at slot 6, position 13; swapping the two means
        ' changing the slot, Index and SyntaxPosition of both.
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(5).SubCommandsCollection.Item(6)
            .Index = 6
            .DisplayName = "Random Time"
            .Switch = "randomtime="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 13
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(5).SubCommandsCollection.Item(7)
            .Index = 7
            .DisplayName = "Store"
            .Switch = "store="
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Store repeats the two-entry pattern, with the values active and persistent.
            .ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
            .ComboBoxItems.Count = 2
            .ComboBoxItems.Item(0).DisplayName = "Until Next Boot (Active)"
            .ComboBoxItems.Item(0).Switch = "active"
            .ComboBoxItems.Item(1).DisplayName = "Persistent"
            .ComboBoxItems.Item(1).Switch = "persistent"
            ' 7 + 7 = 14, which keeps Store directly before the help item.
            .SyntaxPosition = 14
        End With

        ' The help item takes the last slot, 8, at position 15. It sets no input control or
        ' AutoQuote and is marked by IsHelpItem, ExecuteOnDBLClick and the help background colour.
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(5).SubCommandsCollection.Item(8)
            .Index = 8
            .DisplayName = "Help"
            .Switch = "?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 15
        End With


        Return ABC
    End Function


End Module
