''' <summary>
''' Fills one fixed node of the shared tree NetCommandsVirtualListviewTrEE_ with the five parameter
''' items of the set prefixpolicy command. The node is reached from parentIndeX_ through the child
''' positions 8, 6, 9 and 4. The node's array is resized and flagged first, and only then are the
''' slots 0 to 4 written in place. Three required text items are followed by a two-choice Store
''' combo and a help item, with SyntaxPosition running from 7 to 11.
''' </summary>
Module IPv6_IPv6_Set_PrefixPolicy


    ''' <summary>
    ''' parentIndeX_ must name a top-level entry whose children along the path 8, 6, 9, 4 already
    ''' exist; the items are written straight into that node.
    ''' </summary>
    Public Function InitializeNetshInterfaceIPv6IPv6SetPrefixPolicyData(parentIndeX_ As Integer) As MyCommandItemCollection

        ' Count 5 goes with the ReDim on the next line, whose upper bound 5 - 1 = 4 makes exactly
        ' slots 0 to 4.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(4).SubCommandsCollection.Count = 5
        ' Without Preserve, earlier contents of this node are lost, so every call rebuilds all
        ' five items from scratch.
        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(4).SubCommandsCollection.Item(5 - 1)
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(4).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(4).SubCommandsCollection.IsEndOfBranch = True
        ' -1 is outside the slot range 0 to 4, so no slot index matches it.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(4).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(4).SubCommandsCollection.ParentName = "Netsh Interface IPv6 Set PrefixPolicy"


        ' do not change the sequence of subcommands, for they will be referred in netclass.vb
        ' do not change the sequence of subcommands, for they will be referred in netclass.vb
        Dim ABC As MyCommandItemCollection

        ' Slot number and .Index are kept equal in every block, and SyntaxPosition is slot plus 7;
        ' for example, slot 2 has position 9.
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0)
            .Index = 0
            .DisplayName = "Prefix"
            .Switch = "prefix="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            ' Prefix, Precedence and Label are the three items marked IsRequired; Store and Help
            ' leave it unset.
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1)
            .Index = 1
            .DisplayName = "Precedence"
            .Switch = "precedence="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 8
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2)
            .Index = 2
            .DisplayName = "Label"
            .Switch = "label="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 9
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3)
            .Index = 3
            .DisplayName = "Store"
            .Switch = "store="
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Two combo entries, upper bound 1, match Count 2; Until Next Boot maps to active and
            ' Persistent maps to persistent.
            .ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
            .ComboBoxItems.Count = 2
            .ComboBoxItems.Item(0).DisplayName = "Until Next Boot (Active)"
            .ComboBoxItems.Item(0).Switch = "active"
            .ComboBoxItems.Item(1).DisplayName = "Persistent"
            .ComboBoxItems.Item(1).Switch = "persistent"
            .SyntaxPosition = 10
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4)
            .Index = 4
            .DisplayName = "Help"
            ' The help item has no input control or AutoQuote. It is told apart by IsHelpItem and
            ' ExecuteOnDBLClick and by the help background colour, and it sits in the last slot at
            ' position 11.
            .Switch = "?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 11
        End With


        Return ABC
    End Function


End Module
