' Builds the portproxy branch of the command tree held in NetCommandsVirtualListviewTrEE_, working
' on the node reached through Item(parentIndeX_), then slot 8, then slot 8 again.
' InitializeNetshInterfacePortProxyData is the entry point. It allocates seven children for that
' node, and while filling them it calls the Set and Show routines in this file. Those routines
' walk the same path again to fill slots 4 and 5 of the array the entry point has just created.
' Every level follows one pattern: allocate the array, set Count to its length, clear the
' selection to -1, name the parent, then write each item's text, switch, syntax position and
' index. Call order matters, because the Set and Show routines index into an array that exists
' only after the entry point has allocated it.
Option Strict Off
Option Explicit On

Module PortProxy_Show
    ''' <summary>
    ''' Fills the children of the Show node, which is slot 5 of the portproxy node, with six
    ''' choices: All, the four address-family pairs and Help. It needs the parent array to exist
    ''' already. The entry point calls it right after writing Show's own fields, and any other
    ''' caller must keep that order.
    ''' </summary>
    Function InitializeNetshInterfacePortProxyShowData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        ' VB array bounds are inclusive, so New MyCommandItem(5) {} makes six slots, 0 to 5.
        ' Assigning a fresh array replaces whatever an earlier call built, so running this twice
        ' rebuilds the list rather than adding to it.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item = New MyCommandItem(5) {}
        ' Count must equal the length of the array allocated just above. If a choice is added or
        ' removed, the array bound, this value and the Index fields below must all change
        ' together.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Count = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.ExtractDataOfSelectedItemOnly = True
        ' -1 means no child is selected yet; valid selections run from 0 to Count - 1, here 0 to
        ' 5.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.ParentName = "Netsh Interface PortProxy Show"
        ' All is the only Show child given a FullName; the other five have only DisplayName and
        ' Switch text.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).DisplayName = "All"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).FullName = "All Port Proxy Parameters"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).Switch = "all"
        ' SyntaxPosition 6 is one more than the 5 given to the show item in the list above, so the
        ' value tracks depth: show sits at 5 and whichever child is picked here sits at 6.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SyntaxPosition = 6
        ' Index repeats the item's own array slot. Keep the two equal when items are reordered.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).Index = 0
        ' Every one of the six Show children is marked ExecuteOnDBLClick.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).ExecuteOnDBLClick = True
        ' The four pair switches v4tov4, v4tov6, v6tov4 and v6tov6 are the same as the four Set
        ' children, but each sits one slot higher here because All takes slot 0. For example,
        ' v4tov4 is slot 1 here and slot 0 under Set.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).DisplayName = "IPv4 to IPv4"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).Switch = "v4tov4"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).Index = 1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).ExecuteOnDBLClick = True
        ' IsLeaf is set on slots 1 through 5 of this list.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).IsLeaf = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).DisplayName = "IPv4 to IPv6"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).Switch = "v4tov6"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).Index = 2
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).ExecuteOnDBLClick = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).IsLeaf = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).DisplayName = "IPv6 to IPv4"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).Switch = "v6tov4"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).Index = 3
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).ExecuteOnDBLClick = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).IsLeaf = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(4).DisplayName = "IPv6 to IPv6"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(4).Switch = "v6tov6"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(4).SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(4).Index = 4
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(4).ExecuteOnDBLClick = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(4).IsLeaf = True
        ' Help takes the last slot, 5, with switch ?. The same ? switch ends the Set list at slot
        ' 4 and the parent list at slot 6.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(5).DisplayName = "Help"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(5).Switch = "?"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(5).SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(5).Index = 5
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(5).ExecuteOnDBLClick = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(5).IsLeaf = True
    End Function
End Module

Module PortProxy_Set
    ''' <summary>
    ''' Fills the children of the Set node, slot 4 of the portproxy node, with the four
    ''' address-family pairs plus Help. Right after each pair's fields are written, it calls that
    ''' pair's initializer with the same parentIndeX_. Like the Show routine, it needs the parent
    ''' array to exist first; the entry point calls it just after writing slot 4's own fields.
    ''' </summary>
    Function InitializeNetshInterfacePortProxySetData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        ' Upper bound 4 gives five slots, 0 to 4. The Count of 5 on the next line must stay in
        ' step with it.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item = New MyCommandItem(4) {}
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Count = 5
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.ExtractDataOfSelectedItemOnly = True
        ' Starts with nothing selected, the same as every other level in this file.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.ParentName = "Netsh Interface PortProxy Set"
        ' With no All entry, slot numbers differ from the Show list. v4tov4 is 0 here but 1 under
        ' Show, and v6tov6 is 3 here but 4 under Show.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).DisplayName = "IPv4 to IPv4"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).Switch = "v4tov4"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).Index = 0
        ' Each pair item is followed by its own initializer call with the same parentIndeX_.
        ' Unlike the Show pairs, none of these four items is marked ExecuteOnDBLClick or IsLeaf.
        InitializeNetshInterfacePortProxySetv4tov4Data(parentIndeX_)
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).DisplayName = "IPv4 to IPv6"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).Switch = "v4tov6"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).Index = 1
        InitializeNetshInterfacePortProxySetv4tov6Data(parentIndeX_)
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).DisplayName = "IPv6 to IPv4"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).Switch = "v6tov4"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).Index = 2
        InitializeNetshInterfacePortProxySetv6tov4Data(parentIndeX_)
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).DisplayName = "IPv6 to IPv6"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).Switch = "v6tov6"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).Index = 3
        ' Help, at slot 4, is written only after all four pair initializers have run.
        InitializeNetshInterfacePortProxySetv6tov6Data(parentIndeX_)
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).DisplayName = "Help"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).Switch = "?"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).Index = 4
        ' Help is the only Set child marked ExecuteOnDBLClick. Unlike Help under Show, it is not
        ' marked IsLeaf.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).ExecuteOnDBLClick = True
    End Function
End Module

Module PortProxy
    ''' <summary>
    ''' Entry point for the branch. It allocates seven children under the node at parentIndeX_, slot
    ''' 8, slot 8, and fills them in slot order: Add, Delete, Dump, Reset, Set, Show, Help. Add,
    ''' Delete, Set and Show each hand off to a further initializer with the same parentIndeX_. Dump
    ''' takes its child collection from a returned value, while Reset and Help get no children here.
    ''' The node at parentIndeX_ and its slot 8 collection must already exist before this runs.
    ''' </summary>
    Function InitializeNetshInterfacePortProxyData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        ' Upper bound 6 gives seven slots. Assigning a new array discards any subtree an earlier
        ' call built, including the Set and Show children that are rebuilt below.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item = New MyCommandItem(6) {}
        ' Count of 7 matches the seven slots, 0 to 6; Help's Index of 6 is the last valid one.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Count = 7
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.ExtractDataOfSelectedItemOnly = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.ParentName = "Netsh PortProxy"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(0).DisplayName = "Add"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(0).FullName = "Add Configuration Entry"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(0).Switch = "add"
        ' Every item at this level uses SyntaxPosition 5, while the children written by the Set
        ' and Show routines use 6, one level deeper.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(0).SyntaxPosition = 5
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(0).Index = 0
        ' Like the Set and Show calls below, this passes only parentIndeX_. The Set and Show
        ' routines in this file walk the whole path from the tree root again to find their slot.
        InitializeNetshInterfacePortProxyAddData(parentIndeX_)
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(1).DisplayName = "Delete"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(1).FullName = "Delete Configuration Entry"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(1).Switch = "delete"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(1).SyntaxPosition = 5
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(1).Index = 1
        InitializeNetshInterfacePortProxyDeleteData(parentIndeX_)
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(2).DisplayName = "Dump"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(2).FullName = "Dump Configuration"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(2).Switch = "dump"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(2).SyntaxPosition = 5
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(2).Index = 2
        ' Dump is both marked ExecuteOnDBLClick and given a child collection on the next line.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(2).ExecuteOnDBLClick = True
        ' Dump is the only item here whose children are assigned from a returned collection rather
        ' than written into the tree by path. The Dump initializer takes no parentIndeX_.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(2).SubCommandsCollection = InitializeNetshInterfacePortProxyDumpData()
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(3).DisplayName = "Reset"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(3).FullName = "Resets Configuration State"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(3).Switch = "reset"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(3).SyntaxPosition = 5
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(3).Index = 3
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(3).ExecuteOnDBLClick = True
        ' Reset has ExecuteOnDBLClick and IsLeaf set, and no initializer call follows it, so it
        ' ends its branch at this level.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(3).IsLeaf = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).DisplayName = "Set"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).FullName = "Set Configuration Entry"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).Switch = "set"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SyntaxPosition = 5
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).Index = 4
        ' This call fills slot 4's own child array, so it must come after this level's array is
        ' allocated at the top of the function. Moved earlier, it would index a slot that does not
        ' exist yet, or one that the allocation then throws away.
        InitializeNetshInterfacePortProxySetData(parentIndeX_)
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).DisplayName = "Show"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).FullName = "Show Configuration"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).Switch = "show"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SyntaxPosition = 5
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).Index = 5
        ' Same ordering rule as the Set call: InitializeNetshInterfacePortProxyShowData indexes
        ' slot 5 of the array allocated at the top of this function and replaces that slot's child
        ' array.
        InitializeNetshInterfacePortProxyShowData(parentIndeX_)
        ' Help closes the list at slot 6. Adding an entry means raising the array bound, Count and
        ' Help's Index together, and keeping the slots that the Set and Show routines hard-code (4
        ' and 5) in place.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).DisplayName = "Help"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).Switch = "?"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SyntaxPosition = 5
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).Index = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).ExecuteOnDBLClick = True
    End Function
End Module
