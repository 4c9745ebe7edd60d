''' <summary>
''' Builds the nine options under the Show command, which sits in slot 5 of the MScope list. It
''' follows the same chain of indexes from NetCommandsVirtualListviewTrEE_ as the parent module,
''' replaces slot 5's child array with nine new slots and fills them in order 0 to 8. Each slot gets
''' a display name, a keyword, syntax position 8, an index equal to its slot, the leaf flag and a
''' child collection returned by DHCP_Server_MScope_Show_Clients. It relies on the parent list's
''' array already existing, and the parent meets this by calling here as its final step.
''' </summary>
Friend Module DHCP_Server_MScope_Show
    Public Function InitializeNetshDHCPServerMScopeShowData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        'Index of this breadcrump 2.2.6.5

        'Initialize Data For MyCommandItemCollection
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).SubCommandsCollection.Item = New MyCommandItem(8) {}
        ' New MyCommandItem(8) {} creates slots 0 through 8, nine in all, so Count is 9; the nine
        ' blocks below fill exactly those slots, and a tenth option would need both the bound and
        ' the count raised.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).SubCommandsCollection.Count = 9
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).SubCommandsCollection.ExtractDataOfSelectedItemOnly = True
        ' -1 is below slot 0, so none of the nine options starts out selected.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        ' The parent list's name with the word Show added, giving the name for this level of the
        ' tree.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).SubCommandsCollection.ParentName = "Netsh DHCP Server MScope Show"

        'Sub Commands No  1  Data 
        'Number of sub commans 0
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).DisplayName = "Clients"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).Switch = "clients"

        ' 8 is one more than the 7 given to Add, Delete, Dump, Initiate, Set and Show in the
        ' parent list, matching the extra level of nesting; every entry in this list uses 8.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SyntaxPosition = 8
        ' Index copies the slot number, so an entry's Index and its place in the array stay equal;
        ' both must change together if entries are reordered.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).Index = 0
        ' All nine entries here are flagged as leaves, whereas the parent module sets no IsLeaf
        ' value on its six entries.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).IsLeaf = True
        ' The child collection is whatever InitializeNetshDHCPServerMScopeShowClientsData returns;
        ' unlike the other initializers it takes no arguments, so it is not given parentIndeX_ or
        ' any path into the tree.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection = DHCP_Server_MScope_Show_Clients.InitializeNetshDHCPServerMScopeShowClientsData()

        'Sub Commands No  2  Data 
        'Number of sub commans 0
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).DisplayName = "Exclude range"
        ' DisplayName holds readable text with a space, "Exclude range", while Switch holds the
        ' single keyword "excluderange"; the two are stored separately, and only the switch is
        ' keyword text.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).Switch = "excluderange"

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SyntaxPosition = 8
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).Index = 1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).IsLeaf = True
        ' This slot calls the same Show_Clients initializer as slot 0; each assignment makes its
        ' own call, and whether the nine results are separate objects depends on what that
        ' function returns.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection = DHCP_Server_MScope_Show_Clients.InitializeNetshDHCPServerMScopeShowClientsData()

        'Sub Commands No  3  Data 
        'Number of sub commans 0
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).DisplayName = "IP range"
        ' The keyword is iprange, the display name with its space removed and in lower case.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).Switch = "iprange"

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SyntaxPosition = 8
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).Index = 2
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).IsLeaf = True
        ' Third call to the same Show_Clients initializer, this time for slot 2.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection = DHCP_Server_MScope_Show_Clients.InitializeNetshDHCPServerMScopeShowClientsData()

        'Sub Commands No  4  Data 
        'Number of sub commans 0
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).DisplayName = "Lease"
        ' Here the display name and keyword are the same word, differing only in the capital
        ' letter.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).Switch = "lease"

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SyntaxPosition = 8
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).Index = 3
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).IsLeaf = True
        ' Fourth separate call to the same initializer, after slots 0 to 2 have each received
        ' their own result.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection = DHCP_Server_MScope_Show_Clients.InitializeNetshDHCPServerMScopeShowClientsData()

        'Sub Commands No  5  Data Allows for management Information Base Information to be viewed. 
        'Number of sub commans 0
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).SubCommandsCollection.Item(4).DisplayName = "MIB info"
        ' One of only two entries in this list given a FullName, which spells out the short
        ' display name "MIB info"; the other entries never have FullName assigned here.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).SubCommandsCollection.Item(4).FullName = "management Information Base Information"
        ' The keyword mibinfo is the display name's two words joined and lower-cased.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).SubCommandsCollection.Item(4).Switch = "mibinfo"

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).SubCommandsCollection.Item(4).SyntaxPosition = 8
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).SubCommandsCollection.Item(4).Index = 4
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).SubCommandsCollection.Item(4).IsLeaf = True
        ' Slot 4 gets a child collection the same way as the slots before it, with no argument
        ' passed.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).SubCommandsCollection.Item(4).SubCommandsCollection = DHCP_Server_MScope_Show_Clients.InitializeNetshDHCPServerMScopeShowClientsData()

        'Sub Commands No  6  Data Allows for mscopes to be viewed. 
        'Number of sub commans 0
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).SubCommandsCollection.Item(5).DisplayName = "Multicast scope"
        ' The second and last FullName in this list; it differs from the DisplayName "Multicast
        ' scope" only by the capital S.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).SubCommandsCollection.Item(5).FullName = "Multicast Scope"
        ' The keyword mscope is not a join of the display name's words, so a Switch cannot be
        ' derived from its DisplayName and has to be set by hand for each slot.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).SubCommandsCollection.Item(5).Switch = "mscope"

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).SubCommandsCollection.Item(5).SyntaxPosition = 8
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).SubCommandsCollection.Item(5).Index = 5
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).SubCommandsCollection.Item(5).IsLeaf = True
        ' Slot 5 gets its child collection from the same initializer as every other slot.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).SubCommandsCollection.Item(5).SubCommandsCollection = DHCP_Server_MScope_Show_Clients.InitializeNetshDHCPServerMScopeShowClientsData()

        'Sub Commands No  7  Data Allows for scopeLife to be viewed. 
        'Number of sub commans 0
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).SubCommandsCollection.Item(6).DisplayName = "Scope life"
        ' Switch is stored exactly as written, scopeLife, including the capital L, while the
        ' display text "Scope life" uses two words.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).SubCommandsCollection.Item(6).Switch = "scopeLife"

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).SubCommandsCollection.Item(6).SyntaxPosition = 8
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).SubCommandsCollection.Item(6).Index = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).SubCommandsCollection.Item(6).IsLeaf = True
        ' Seventh call to the same initializer, for slot 6.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).SubCommandsCollection.Item(6).SubCommandsCollection = DHCP_Server_MScope_Show_Clients.InitializeNetshDHCPServerMScopeShowClientsData()

        'Sub Commands No  8  Data 
        'Number of sub commans 0
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).SubCommandsCollection.Item(7).DisplayName = "State"
        ' State keeps the display name and the keyword as one word, differing only in case.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).SubCommandsCollection.Item(7).Switch = "state"

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).SubCommandsCollection.Item(7).SyntaxPosition = 8
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).SubCommandsCollection.Item(7).Index = 7
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).SubCommandsCollection.Item(7).IsLeaf = True
        ' Slot 7 is filled completely before this call, the same as every earlier slot.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).SubCommandsCollection.Item(7).SubCommandsCollection = DHCP_Server_MScope_Show_Clients.InitializeNetshDHCPServerMScopeShowClientsData()

        'Sub Commands No  9  Data 
        'Number of sub commans 0
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).SubCommandsCollection.Item(8).DisplayName = "Time to live"
        ' "Time to live" maps to the short keyword ttl, another slot whose switch is not built
        ' from its display name.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).SubCommandsCollection.Item(8).Switch = "ttl"

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).SubCommandsCollection.Item(8).SyntaxPosition = 8
        ' Index 8 is the last slot the nine-element array created at the top holds, so this block
        ' completes the list.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).SubCommandsCollection.Item(8).Index = 8
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).SubCommandsCollection.Item(8).IsLeaf = True
        ' The final call; once it returns, slot 5 of the parent list holds all nine options and
        ' control goes back to the end of the parent module's function.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).SubCommandsCollection.Item(8).SubCommandsCollection = DHCP_Server_MScope_Show_Clients.InitializeNetshDHCPServerMScopeShowClientsData()

    End Function
End Module
