''' <summary>
''' Fills the six parameter entries of the leaf command node that adds a v6v4 tunnel, the sibling at
''' child index 5 beside the route node at index 4 under the same 8, 6, 1 path from parentIndeX_.
''' The header block sizes the item array from Count before slots 0 to 5 are configured, so it has
''' to come first. Interface and both IPv4 addresses are the required entries, two combo entries
''' offer fixed choices, and a help entry closes the list, with SyntaxPosition running from 7 to 12
''' in slot order.
''' </summary>
Module IPv6_IPv6_Add_v6v4Tunnel
    Public Function InitializeNetshInterfaceIPv6IPv6Addv6v4TunnelData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).SubCommandsCollection
            ' Six slots: ReDim with Count - 1 gives upper bound 5, matching the six item blocks
            ' below.
            .Count = 6
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1 '  no item is selected initially for commands
            .ParentName = "Netsh Interface IPv6 Add v6v4Tunnel"
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0)
            .Index = 0
            .DisplayName = "Interface"
            .Switch = "interface="
            ' This Interface entry is a plain text box, without the NIC browse dialog or shared
            ' values group that the route node's Interface uses.
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1)
            .Index = 1
            .DisplayName = "Local IPv4 Address"
            ' Local and remote addresses are both required text entries, placed at positions 8 and
            ' 9 right after Interface.
            .Switch = "localaddress="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .IsRequired = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 8
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2)
            .Index = 2
            .DisplayName = "Remote IPv4 Address"
            .Switch = "remoteaddress="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .IsRequired = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 9
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3)
            .Index = 3
            .DisplayName = "Neighbor Discovery"
            .Switch = "neighbordiscovery="
            ' Neighbor Discovery is the only entry in either node that carries an
            ' UnSupportedOSString, here tied to the Windows Vista editions key.
            .UnSupportedOSString = osKeyStringS_.WindowsVistaAllEditions
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            With .ComboBoxItems
                ReDim .Item(1) '  2 combo results here
                .Count = 2
                .Item(0).DisplayName = "Enable"
                ' The combo switches use "enabled" and "disabled" while the display labels read
                ' Enable and Disable.
                .Item(0).Switch = "enabled"
                .Item(1).DisplayName = "Disable"
                .Item(1).Switch = "disabled"
            End With
            .SyntaxPosition = 10
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).SubCommandsCollection.Item(4)
            .Index = 4
            .DisplayName = "Store"
            .Switch = "store="
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            With .ComboBoxItems
                ReDim .Item(1) ' 2 combo results here
                .Count = 2
                ' Same active and persistent pair as the route node's Store entry, at position 11
                ' here.
                .Item(0).DisplayName = "Until Next Boot (Active)"
                .Item(0).Switch = "active"
                .Item(1).DisplayName = "Persistent"
                .Item(1).Switch = "persistent"
            End With
            .SyntaxPosition = 11
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).SubCommandsCollection.Item(5)
            .Index = 5
            .DisplayName = "Help"
            ' Like the route node's help entry, this one sends "?" on double-click with the help
            ' colour, and its SyntaxPosition of 12 sits one past the last parameter.
            .Switch = "?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 12
        End With


    End Function 'InitializeNetshInterfaceIPv6IPv6Addv6v4TunnelData

End Module
