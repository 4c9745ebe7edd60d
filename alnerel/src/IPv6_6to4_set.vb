''' <summary>
''' Builds the Set level beneath the entry chosen by parentIndeX_, at child path 8, 6, 0, 3, with
''' five subcommand entries: Interface, Relay, Routing, State and Help. The slot array and Count are
''' set first, together with the level's flags. Then each entry's fields are written in slot order.
''' For the first four entries, the matching IPv6_6to4_set_* initializer is called right after, with
''' the same parentIndeX_, to build that entry's own subtree. Help, the last slot, gets no
''' initializer call, so nothing below it is built here.
''' </summary>
Module IPv6_6to4_set
    Function InitializeNetshInterfaceIPv66to4SetData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        ' Upper bound 4 yields five slots, 0 to 4, one per subcommand written below. Count = 5 on
        ' the next statement must stay equal to that length.
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(3).SubCommandsCollection.Item = New MyCommandItem(4) {}
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(3).SubCommandsCollection.Count = 5
        ' True at this level, unlike the False used for the Show Interface leaf in
        ' IPv6_6to4_Show_Interface.
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(3).SubCommandsCollection. _
            ExtractDataOfSelectedItemOnly = True
        ' -1 falls outside slots 0 to 4, so no subcommand starts selected.
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(3).SubCommandsCollection. _
            CurrentlySelectedItemIndex = -1
        ' ParentName is set on the collection itself, not on an entry, and labels this whole
        ' level.
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(3).SubCommandsCollection. _
            ParentName = "Netsh IPv6 6to4 Set"

        'Interface Subset
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(3).SubCommandsCollection.item(0). _
            DisplayName = "Interface"
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(3).SubCommandsCollection.item(0). _
            FullName = "Interface Configuration"
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(3).SubCommandsCollection.item(0). _
            Switch = "interface"
        ' All five entries carry the same SyntaxPosition 6, in contrast to the Show Interface
        ' leaf, where name and help take 7 and 8 in sequence.
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(3).SubCommandsCollection.item(0). _
            SyntaxPosition = 6
        ' Index mirrors slot number 0, and entries 1 to 4 below do the same. It is the last
        ' Interface field written, so the entry is complete before the Interface initializer runs.
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(3).SubCommandsCollection.item(0). _
            Index = 0

        'Interface's subcommands
        IPv6_6to4_set_Interface.InitializeNetshInterfaceIPv66to4SetInterfaceData(parentIndeX_)

        'Relay Subset
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(3).SubCommandsCollection.item(1). _
            DisplayName = "Relay"
        ' FullName gives a longer label next to DisplayName. The Help entry at slot 4 is the only
        ' one of the five without one.
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(3).SubCommandsCollection.item(1). _
            FullName = "Relay Information"
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(3).SubCommandsCollection.item(1). _
            Switch = "relay"
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(3).SubCommandsCollection.item(1). _
            SyntaxPosition = 6
        ' Index 1 and the other relay fields are all written before the Relay initializer is
        ' called, following the same pattern as the Interface entry.
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(3).SubCommandsCollection.item(1). _
            Index = 1
        ' Relay, Routing, State and Help set ExecuteOnDBLClick True, while Interface leaves it
        ' unset. Interface is therefore the only one of the five that differs in double-click
        ' handling.
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(3).SubCommandsCollection.item(1). _
            ExecuteOnDBLClick = True


        'Relay's subcommands
        IPv6_6to4_set_Relay.InitializeNetshInterfaceIPv66to4SetRelayData(parentIndeX_)

        'Routing Subset
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(3).SubCommandsCollection.item(2). _
            DisplayName = "Routing"
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(3).SubCommandsCollection.item(2). _
            FullName = "Routing Information"
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(3).SubCommandsCollection.item(2). _
            Switch = "routing"
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(3).SubCommandsCollection.item(2). _
            SyntaxPosition = 6
        ' Slot 2 is filled the same way, then handed to the Routing initializer with the unchanged
        ' parentIndeX_.
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(3).SubCommandsCollection.item(2). _
            Index = 2
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(3).SubCommandsCollection.item(2). _
            ExecuteOnDBLClick = True

        'Routing's subcommands
        IPv6_6to4_set_Routing.InitializeNetshInterfaceIPv66to4SetRoutingData(parentIndeX_)

        'Set State Subset
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(3).SubCommandsCollection.item(3). _
            DisplayName = "State"
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(3).SubCommandsCollection.item(3). _
            FullName = "6to4 State"
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(3).SubCommandsCollection.item(3). _
            Switch = "state"
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(3).SubCommandsCollection.item(3). _
            SyntaxPosition = 6
        ' Slot 3 is the last entry that gets a subtree. Its initializer call follows the
        ' double-click flag below.
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(3).SubCommandsCollection.item(3). _
            Index = 3
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(3).SubCommandsCollection.item(3). _
            ExecuteOnDBLClick = True

        'State's subcommands
        IPv6_6to4_set_State.InitializeNetshInterfaceIPv66to4SetStateData(parentIndeX_)

        'Help Subset
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(3).SubCommandsCollection.item(4). _
            DisplayName = "Help"
        ' Switch is "?" alone. The Help entry has no FullName and no initializer call, so no
        ' subtree is built for it here.
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(3).SubCommandsCollection.item(4). _
            Switch = "?"
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(3).SubCommandsCollection.item(4). _
            SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(3).SubCommandsCollection.item(4). _
            Index = 4
        ' This is the final write. The function then ends, leaving slot 4 as the last of the five
        ' allocated entries.
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(3).SubCommandsCollection.item(4). _
            ExecuteOnDBLClick = True

    End Function
End Module
