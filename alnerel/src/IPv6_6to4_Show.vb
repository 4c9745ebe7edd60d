''' <summary>
''' Fills the "show" level. Help comes first in slot 0, followed by Interface, Relay, Routing and
''' State. The set level keeps Help last, so a given name has a different slot in each group.
''' </summary>
Module IPv6_6to4_Show
    ''' <summary>
    ''' Writes all five entries of one command level, reached from the root entry at parentIndeX_
    ''' through the fixed child slots 8, 6, 0 and 4. It fills Interface's children partway through.
    ''' None of the indexes along that path are checked here, so the caller must already have built
    ''' every collection on it. Each entry gets its fields in one fixed sequence: DisplayName,
    ''' FullName where present, Switch, SyntaxPosition, Index, ExecuteOnDBLClick, then IsLeaf where
    ''' present.
    ''' </summary>
    Function InitializeNetshInterfaceIPv66to4ShowData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        ' Upper bound 4 gives five slots (0 to 4). Count below must be 5 to match. The array must
        ' exist before any item(n) write, and that includes the writes made by the Show Interface
        ' initializer.
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(4).SubCommandsCollection.Item = New MyCommandItem(4) {}
        ' Count is a field of its own and is not read from the array length, so nothing ties the
        ' two together by itself. Every later write here uses item(0) through item(4), which all
        ' fall within this count.
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(4).SubCommandsCollection.Count = 5
        ' Only the selected entry's data is taken. All five entries use SyntaxPosition 6.
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(4).SubCommandsCollection. _
            ExtractDataOfSelectedItemOnly = True
        ' -1 is outside 0 to 4, so nothing starts out selected.
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(4).SubCommandsCollection. _
            CurrentlySelectedItemIndex = -1
        ' ParentName holds the whole command prefix for this level. Each child below stores only
        ' its own word in Switch, for example relay or state.
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(4).SubCommandsCollection. _
            ParentName = "Netsh IPv6 6to4 Show"
        'help
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(4).SubCommandsCollection.item(0). _
            DisplayName = "Help"
        ' Help is the only entry whose Switch is a symbol rather than a lower-case copy of its
        ' DisplayName. It is also the only one given no FullName.
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(4).SubCommandsCollection.item(0). _
            Switch = "?"
        ' The same value 6 is written for each of the five entries, so entries on this level
        ' differ only in their names, switch, index and leaf flag.
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(4).SubCommandsCollection.item(0). _
            SyntaxPosition = 6
        ' Index mirrors the slot number. Help's 0 here matches its first place on this level.
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(4).SubCommandsCollection.item(0). _
            Index = 0
        ' ExecuteOnDBLClick is set True for each of the five entries, so no entry on this level is
        ' left out of double-click execution.
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(4).SubCommandsCollection.item(0). _
            ExecuteOnDBLClick = True

        'interface
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(4).SubCommandsCollection.item(1). _
            DisplayName = "Interface"
        ' FullName is the longer label kept beside the short DisplayName. Each of the four named
        ' entries gets one, such as Relay Information for Relay.
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(4).SubCommandsCollection.item(1). _
            FullName = "Interface Configuration"
        ' The Switch words are the DisplayNames in lower case: Interface gives interface, Relay
        ' gives relay, and so on through state.
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(4).SubCommandsCollection.item(1). _
            Switch = "interface"
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(4).SubCommandsCollection.item(1). _
            SyntaxPosition = 6
        ' The value written equals the item number it is stored under, so moving an entry to
        ' another slot means changing both together.
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(4).SubCommandsCollection.item(1). _
            Index = 1
        ' Unlike the set level, Interface here sets ExecuteOnDBLClick like its siblings. The call
        ' that follows reaches through this same path into item(1).SubCommandsCollection to fill
        ' Name and Help. It therefore needs both this level's array and the entry in slot 1.
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(4).SubCommandsCollection.item(1). _
            ExecuteOnDBLClick = True

        '   Interface's subcommands
        IPv6_6to4_Show_Interface.InitializeNetshInterfaceIPv66to4ShowInterfaceData(parentIndeX_)

        'relay
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(4).SubCommandsCollection.item(2). _
            DisplayName = "Relay"
        ' Relay takes slot 2. Its fields follow the same order as Interface's, with IsLeaf added
        ' at the end.
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(4).SubCommandsCollection.item(2). _
            FullName = "Relay Information"
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(4).SubCommandsCollection.item(2). _
            Switch = "relay"
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(4).SubCommandsCollection.item(2). _
            SyntaxPosition = 6
        ' Index 2 matches slot 2.
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(4).SubCommandsCollection.item(2). _
            Index = 2
        ' Relay's double-click flag is set before IsLeaf, the same order used later for Routing
        ' and State.
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(4).SubCommandsCollection.item(2). _
            ExecuteOnDBLClick = True

        ' Relay, Routing and State are marked IsLeaf and get no child initializer. Interface,
        ' which has children, and Help are not marked.
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(4).SubCommandsCollection.item(2). _
            IsLeaf = True

        'routing
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(4).SubCommandsCollection.item(3). _
            DisplayName = "Routing"
        ' Routing takes slot 3 and repeats the Relay pattern field for field, with only the names,
        ' switch and index changed.
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(4).SubCommandsCollection.item(3). _
            FullName = "Routing Information"
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(4).SubCommandsCollection.item(3). _
            Switch = "routing"
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(4).SubCommandsCollection.item(3). _
            SyntaxPosition = 6
        ' Index 3 matches item(3). If the two differ, Index no longer agrees with the slot the
        ' entry is stored in.
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(4).SubCommandsCollection.item(3). _
            Index = 3
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(4).SubCommandsCollection.item(3). _
            ExecuteOnDBLClick = True
        ' Routing, like Relay, gets IsLeaf and no child initializer call, so this function writes
        ' nothing beneath item(3).
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(4).SubCommandsCollection.item(3). _
            IsLeaf = True

        'state
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(4).SubCommandsCollection.item(4). _
            DisplayName = "State"
        ' State's FullName uses the level's 6to4 wording instead of following the pattern of Relay
        ' Information and Routing Information.
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(4).SubCommandsCollection.item(4). _
            FullName = "6to4 State"
        ' state is the last Switch word written on this level.
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(4).SubCommandsCollection.item(4). _
            Switch = "state"
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(4).SubCommandsCollection.item(4). _
            SyntaxPosition = 6
        ' Index 4 is both the final slot and the array's upper bound, so this entry fills the
        ' array exactly.
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(4).SubCommandsCollection.item(4). _
            Index = 4
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(4).SubCommandsCollection.item(4). _
            ExecuteOnDBLClick = True
        ' State is the last slot (4). Any entry added after it needs a larger array bound and a
        ' matching Count above.
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(4).SubCommandsCollection.item(4). _
            IsLeaf = True
    End Function
End Module
