''' <summary>
''' Fills the five entries of the Netsh IPv6 6to4 menu, which sits in the shared
''' NetCommandsVirtualListviewTrEE_ at parentIndeX_, then child 8, child 6, child 0. The function
''' first allocates the entry array and sets its count, then fills each entry's name, switch, syntax
''' position and index in order. Dump gets its children from
''' InitializeNetshInterfaceIPv66to4DumpData, and the returned collection is assigned here. Set and
''' Show are passed to IPv6_6to4_set and IPv6_6to4_Show with only parentIndeX_. The array must be
''' allocated before any entry is written, and every level of that nested path must already exist or
''' the first access fails.
''' </summary>
Module IPv6_6to4
    Public Function InitializeNetshInterfaceIPv66to4Data(ByVal parentIndeX_ As Int32) As alnerel.MyCommandItemCollection

        ' New MyCommandItem(4) {} has upper bound 4, so it holds five slots, 0 through 4, one for
        ' each menu entry below. Adding or removing an entry means changing this bound and Count
        ' together.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item = _
            New alnerel.MyCommandItem(4) {}
        ' Count is set by hand and not taken from the array, so it must stay equal to the array
        ' length of 5.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Count = 5

        ' This is True here, while the parameter lists in the other files set it False. All five
        ' entries below also share SyntaxPosition 5, the single slot this menu fills.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.ExtractDataOfSelectedItemOnly = True
        ' Starts at -1, the same starting value the parameter lists in the other files use.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.ParentName = "Netsh IPv6 6to4"


        '0  dump
        '//////////////////////////
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).DisplayName = "Dump"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).FullName = "Dump configuration"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).Switch = "dump"
        ' Every entry in this menu uses SyntaxPosition 5, whereas the Add parameter lists in the
        ' other files start numbering at 7.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SyntaxPosition = 5
        ' Each entry's Index repeats its array slot, 0 through 4, so keep the two equal when
        ' entries are reordered.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).Index = 0
        ' Dump, Help and Reset execute on double-click. Set and Show leave this flag unset and are
        ' passed to their own initializers instead.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).ExecuteOnDBLClick = True
        ' The returned collection replaces this entry's SubCommandsCollection and becomes Dump's
        ' own child list.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection = InitializeNetshInterfaceIPv66to4DumpData()


        '1  help
        '//////////////////////////
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).DisplayName = "Help"
        ' Help sets no FullName and gets no child collection, but like Dump and Reset it executes
        ' on double-click.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).Switch = "?"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SyntaxPosition = 5
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).Index = 1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).ExecuteOnDBLClick = True


        '2. reset
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).DisplayName = "Reset"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).FullName = "Resets All Configuration State"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).Switch = "reset"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SyntaxPosition = 5
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).Index = 2
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).ExecuteOnDBLClick = True
        ' Reset is the only entry with an unsupported-OS marker,
        ' osKeyStringS_.WindowsVistaHomeEditions; the other four leave it unset.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).UnSupportedOSString = osKeyStringS_.WindowsVistaHomeEditions


        '3. set
        '///////////////////////////////////////////////
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).DisplayName = "Set"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).FullName = "Set Configuration"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).Switch = "set"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).SyntaxPosition = 5
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).Index = 3
        ' This call runs after Set's own fields are filled. It receives only parentIndeX_, and
        ' unlike the Dump line, nothing it returns is assigned here.
        IPv6_6to4_set.InitializeNetshInterfaceIPv66to4SetData(parentIndeX_)

        '4. show
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4).DisplayName = "Show"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4).FullName = "Show Information"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4).Switch = "show"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4).SyntaxPosition = 5
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4).Index = 4
        ' Show follows the same pattern as Set: IPv6_6to4_Show receives only parentIndeX_, and no
        ' result is assigned here.
        IPv6_6to4_Show.InitializeNetshInterfaceIPv66to4ShowData(parentIndeX_)

    End Function
End Module
