''' <summary>
''' Fills in the six leaf entries of the portproxy "set v4tov4" command node in the shared
''' NetCommandsVirtualListviewTrEE_ tree, reached by the path parentIndeX_, 8, 8, 4, 0. It first
''' sizes that node's sub-collection and sets its flags, then writes five text-box parameters and
''' one help entry in order, advancing ItemIndex_ after each. The ancestor nodes on that path must
''' already exist with arrays long enough for those indices. Each call replaces whatever entries the
''' node held before.
''' </summary>
Module PortProxy_Set_v4tov4

    Public Function InitializeNetshInterfacePortProxySetv4tov4Data(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        ' Count and the ReDim bound below must agree: an upper bound of 5 gives indices 0 to 5,
        ' which is six slots, so adding a seventh entry means Count = 7 and ReDim Item(6).
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Count = 6
        ' ReDim without Preserve allocates a new array, so entries built by an earlier call are
        ' discarded and rebuilt below.
        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5)
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        ' This node is a leaf: its entries are parameters rather than sub-commands, and none of
        ' them is given its own SubCommandsCollection here.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.IsEndOfBranch = True
        ' Starts at -1, outside the 0 to 5 range of real entries, so no entry is selected at
        ' first.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        ' ParentName and the last path index 0 are what tell this node apart from its portproxy
        ' set siblings at indices 1 to 3.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.ParentName = "Netsh Interface PortProxy Set v4tov4"


        ' ItemIndex_ names the slot being written, and each block copies it into .Index, so every
        ' stored Index matches its array position.
        Dim ItemIndex_ As Integer = 0

        'Listen Port
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(ItemIndex_)
            .Index = ItemIndex_
            .DisplayName = "Listen Port"
            ' The switch ends in "=" because netsh portproxy parameters are written as name=value
            ' pairs, for example listenport=8080.
            .Switch = "listenport="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            ' Listen Port is required; Connect Address is the only other entry in this builder
            ' with IsRequired set.
            .IsRequired = True

            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' SyntaxPosition climbs by one per entry, from 7 here to 12 for help, in the same
            ' order the entries are written.
            .SyntaxPosition = 7
        End With

        ' Incrementing after each With block moves to the next slot; dropping one would make the
        ' following block overwrite this entry.
        ItemIndex_ += 1

        'Connect Address Option
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(ItemIndex_)
            .Index = ItemIndex_
            .DisplayName = "Connect Address"
            .Switch = "connectaddress="
            .InputControlType = InputControlTypeEnum.TextBox
            ' Also required here, unlike the Connect Address entries in the v4tov6 and v6tov4
            ' builders.
            .IsRequired = True
            .AutoQuote = True

            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 8
        End With

        ItemIndex_ += 1

        'Connect Port Option
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(ItemIndex_)
            ' Connect Port, Listen Address and Protocol set no IsRequired flag, so they keep
            ' whatever default the item type gives.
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
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(ItemIndex_)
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
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(ItemIndex_)
            .Index = ItemIndex_
            .DisplayName = "Protocol"
            .Switch = "protocol="
            ' Protocol is the only entry given a starting TextValue, tcp.
            .TextValue = "tcp"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True

            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 11
        End With

        ItemIndex_ += 1

        'Help Option
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(ItemIndex_)
            .Index = ItemIndex_
            .DisplayName = "Help"
            .Switch = "/?"
            ' The help entry sets no InputControlType, AutoQuote or
            ' ConcatenateTextValueToPrevText; it is flagged IsHelpItem, uses the help background
            ' colour and sets ExecuteOnDBLClick instead.
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            ' Position 12 is one past Protocol; inserting an entry before help means shifting
            ' help's SyntaxPosition as well to keep the sequence unbroken.
            .SyntaxPosition = 12
        End With

    End Function

End Module
