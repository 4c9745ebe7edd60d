''' <summary>
''' Fills in the six leaf entries of the portproxy "set v6tov6" command node in the shared
''' NetCommandsVirtualListviewTrEE_ tree, reached by the path parentIndeX_, 8, 8, 4, 3. The node's
''' sub-collection is sized and flagged, then five text-box parameters and one help entry are
''' written in a fixed order, with ItemIndex_ moved on after each. The ancestor nodes must already
''' exist with arrays that reach those indices. Each call discards and rebuilds the node's entries.
''' </summary>
Module PortProxy_Set_v6tov6

    Public Function InitializeNetshInterfacePortProxySetv6tov6Data(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        ' Count has to agree with the ReDim bound: bound 5 gives indices 0 to 5, six slots, so
        ' adding an entry means Count = 7 and ReDim Item(6).
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Count = 6
        ' ReDim without Preserve replaces the array, dropping entries built by any earlier call.
        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(5)
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        ' The node is a leaf: its entries are parameters, and none of them gets a
        ' SubCommandsCollection of its own here.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.IsEndOfBranch = True
        ' -1 falls outside the 0 to 5 range of entries, so no entry starts out selected.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        ' ParentName and the last path index 3 distinguish this node from its siblings at indices
        ' 0 to 2.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.ParentName = "Netsh Interface PortProxy Set v6tov6"


        ' Each block writes ItemIndex_ into .Index, keeping every stored Index equal to its array
        ' position.
        Dim ItemIndex_ As Integer = 0

        'Listen Port
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(ItemIndex_)
            .Index = ItemIndex_
            .DisplayName = "Listen Port"
            ' netsh portproxy takes parameters as name=value pairs, hence the trailing "=", for
            ' example listenport=8080.
            .Switch = "listenport="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            ' Listen Port is required; Connect Address is the only other entry here with
            ' IsRequired set.
            .IsRequired = True

            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' SyntaxPosition grows by one per entry, 7 to 12, in the order the entries are
            ' written.
            .SyntaxPosition = 7
        End With

        ' Advance to the next slot; skipping this would let the next block overwrite the current
        ' entry.
        ItemIndex_ += 1

        'Connect Address Option
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(ItemIndex_)
            .Index = ItemIndex_
            .DisplayName = "Connect Address"
            .Switch = "connectaddress="
            .InputControlType = InputControlTypeEnum.TextBox
            ' Required here as in the v4tov4 builder, while the v4tov6 and v6tov4 builders leave
            ' Connect Address unrequired.
            .IsRequired = True
            .AutoQuote = True

            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 8
        End With

        ItemIndex_ += 1

        'Connect Port Option
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(ItemIndex_)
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
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(ItemIndex_)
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
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(ItemIndex_)
            .Index = ItemIndex_
            .DisplayName = "Protocol"
            .Switch = "protocol="
            ' The only entry with a starting TextValue, tcp.
            .TextValue = "tcp"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True

            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 11
        End With

        ItemIndex_ += 1

        'Help Option
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(ItemIndex_)
            .Index = ItemIndex_
            .DisplayName = "Help"
            .Switch = "/?"
            ' The help entry omits InputControlType, AutoQuote and ConcatenateTextValueToPrevText;
            ' it is flagged IsHelpItem, coloured with the help background and set to run on
            ' double-click.
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            ' Highest position, one past Protocol's 11; inserting an entry before help means
            ' raising this value as well.
            .SyntaxPosition = 12
        End With

    End Function

End Module
