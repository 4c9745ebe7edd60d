''' <summary>
''' Fills in the six leaf entries of the portproxy "set v6tov4" command node in the shared
''' NetCommandsVirtualListviewTrEE_ tree, found by the path parentIndeX_, 8, 8, 4, 2. It sizes and
''' flags that node's sub-collection, then writes five text-box parameters followed by a help entry,
''' stepping ItemIndex_ after each one. All ancestor nodes on the path must already exist with
''' arrays long enough for those indices. A repeated call rebuilds the entries from scratch.
''' </summary>
Module PortProxy_Set_v6tov4

    Public Function InitializeNetshInterfacePortProxySetv6tov4Data(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        ' Count and the ReDim bound must stay in step: ReDim Item(5) holds indices 0 to 5, six
        ' slots, so a seventh entry needs Count = 7 and ReDim Item(6).
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.Count = 6
        ' Without Preserve, ReDim allocates a new array and any earlier entries are lost.
        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5)
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        ' A leaf node: its entries are parameters, and none of them receives its own
        ' SubCommandsCollection here.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.IsEndOfBranch = True
        ' -1 is outside the 0 to 5 entry range, so nothing is selected at first.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        ' Besides the required flags, ParentName and the last path index 2 set this node apart
        ' from its siblings at 0, 1 and 3.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.ParentName = "Netsh Interface PortProxy Set v6tov4"


        ' ItemIndex_ is copied into each entry's .Index, so every stored Index equals its slot.
        Dim ItemIndex_ As Integer = 0

        'Listen Port
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.Item(ItemIndex_)
            .Index = ItemIndex_
            .DisplayName = "Listen Port"
            ' The trailing "=" follows the netsh portproxy name=value form, for example
            ' listenport=8080.
            .Switch = "listenport="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            ' Listen Port is the only entry in this builder that sets IsRequired.
            .IsRequired = True

            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' SyntaxPosition goes up by one per entry, 7 to 12, matching the order the entries are
            ' written in.
            .SyntaxPosition = 7
        End With

        ' Step to the next slot after each block; without it the next block would overwrite this
        ' entry.
        ItemIndex_ += 1

        'Connect Address Option
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.Item(ItemIndex_)
            ' No IsRequired here, as in the v4tov6 builder, while the v4tov4 and v6tov6 builders
            ' mark Connect Address required.
            .Index = ItemIndex_
            .DisplayName = "Connect Address"
            .Switch = "connectaddress="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True

            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 8
        End With

        ItemIndex_ += 1

        'Connect Port Option
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.Item(ItemIndex_)
            ' This entry, Listen Address and Protocol keep the item type's default for IsRequired.
            .Index = ItemIndex_
            .DisplayName = "Connect Port"
            .Switch = "connectport="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True

            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 9
        End With

        ItemIndex_ += 1

        'Listen Address Option
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.Item(ItemIndex_)
            .Index = ItemIndex_
            .DisplayName = "Listen Address"
            .Switch = "listenaddress="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True

            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 10
        End With

        ItemIndex_ += 1

        'Protocol Option
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.Item(ItemIndex_)
            .Index = ItemIndex_
            .DisplayName = "Protocol"
            .Switch = "protocol="
            ' Protocol is the only entry prefilled, with TextValue tcp.
            .TextValue = "tcp"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True

            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 11
        End With

        ItemIndex_ += 1

        'Help Option
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.Item(ItemIndex_)
            .Index = ItemIndex_
            .DisplayName = "Help"
            .Switch = "/?"
            ' Help sets none of InputControlType, AutoQuote or ConcatenateTextValueToPrevText; it
            ' is marked IsHelpItem, uses the help background colour and runs on double-click.
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            ' The final position, one past Protocol's 11; adding an entry before help means
            ' raising this number too.
            .SyntaxPosition = 12
        End With

    End Function

End Module
