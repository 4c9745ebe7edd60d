''' <summary>
''' Fills in the six leaf entries of the portproxy "set v4tov6" command node in the shared
''' NetCommandsVirtualListviewTrEE_ tree, reached by the path parentIndeX_, 8, 8, 4, 1. The node's
''' sub-collection is sized and flagged first, then five text-box parameters and a help entry are
''' written in order, with ItemIndex_ advanced after each. Every node along that path must already
''' exist with arrays reaching those indices. Calling it again replaces the entries built before.
''' </summary>
Module PortProxy_Set_v4tov6

    Public Function InitializeNetshInterfacePortProxySetv4tov6Data(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        ' Count must match the ReDim bound on the next line: bound 5 covers indices 0 to 5, six
        ' slots, so one more entry needs Count = 7 and ReDim Item(6).
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.Count = 6
        ' ReDim without Preserve gives a fresh array, so anything written by a previous call is
        ' thrown away.
        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5)
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        ' Marks this as a leaf node; its six entries are parameters, and none of them is given a
        ' SubCommandsCollection here.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.IsEndOfBranch = True
        ' -1 lies outside the valid 0 to 5 range, so no entry is selected at first.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        ' ParentName and the last path index 1 distinguish this node from its siblings at indices
        ' 0, 2 and 3, together with the required flags below.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.ParentName = "Netsh Interface PortProxy Set v4tov6"


        ' Each block stores ItemIndex_ in .Index, so every stored Index equals its position in the
        ' array.
        Dim ItemIndex_ As Integer = 0

        'Listen Port
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.Item(ItemIndex_)
            .Index = ItemIndex_
            .DisplayName = "Listen Port"
            ' Ends in "=" since netsh portproxy takes its parameters as name=value pairs, for
            ' example listenport=8080.
            .Switch = "listenport="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            ' Listen Port is the only entry in this builder with IsRequired set.
            .IsRequired = True

            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' SyntaxPosition rises by one per entry, 7 through 12, in the order the entries are
            ' written here.
            .SyntaxPosition = 7
        End With

        ' Moving to the next slot after each block; leaving out an increment would make the next
        ' block overwrite this entry.
        ItemIndex_ += 1

        'Connect Address Option
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.Item(ItemIndex_)
            ' Unlike Listen Port, this entry sets no IsRequired flag, differing from the Connect
            ' Address entries of the v4tov4 and v6tov6 builders.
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
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.Item(ItemIndex_)
            ' Connect Port, Listen Address and Protocol leave IsRequired at the item type's
            ' default.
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
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.Item(ItemIndex_)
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
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.Item(ItemIndex_)
            .Index = ItemIndex_
            .DisplayName = "Protocol"
            .Switch = "protocol="
            ' The only entry prefilled with a TextValue, starting as tcp.
            .TextValue = "tcp"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True

            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 11
        End With

        ItemIndex_ += 1

        'Help Option
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.Item(ItemIndex_)
            .Index = ItemIndex_
            .DisplayName = "Help"
            .Switch = "/?"
            ' The help entry has no InputControlType, AutoQuote or ConcatenateTextValueToPrevText;
            ' instead it is flagged IsHelpItem, given the help background colour and set to run on
            ' double-click.
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            ' Last position, one after Protocol's 11; an entry inserted before help means raising
            ' this number as well.
            .SyntaxPosition = 12
        End With

    End Function

End Module
