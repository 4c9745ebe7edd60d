''' <summary>
''' Builds one menu level of the shared command tree NetCommandsVirtualListviewTrEE_: the list of
''' show choices reached from the caller's top entry through the fixed child indices 2, 2 and 9. The
''' function resizes that level to 21 slots and sets the list-wide flags. It then fills slots 0 to
''' 20 in order, giving each a label, the keyword placed on the command line, syntax position 6 and
''' the slot's own Index. Nineteen slots get their submenu by assignment from
''' InitializeNetshDHCPServerShowAllData, while slots 9 and 10 are followed by calls to two
''' initializers that take parentIndeX_ instead. All of this writes into state that lives outside
''' the function, so the resize must come before any slot is touched and before those two calls.
''' </summary>
Module DHCP_Server_Server_show

    ''' <summary>
    ''' Fills the "show" branch found at Item(parentIndeX_) → Item(2) → Item(2) → Item(9) of
    ''' NetCommandsVirtualListviewTrEE_. parentIndeX_ must be a valid index into that tree, and the
    ''' three fixed indices must already lead to an existing node. If the tree above this branch is
    ''' reordered, every path in this function has to change with it.
    ''' </summary>
    Public Function InitializeNetshDHCPServerServershowData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        ' ReDim with an upper bound of 20 makes 21 slots, numbered 0 to 20. Without Preserve, it
        ' throws away any entries already in the branch, so everything below rebuilds them from
        ' scratch. Adding a command means raising this bound and the Count on the next line
        ' together.
        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(20)
        ' Count has to equal the ReDim upper bound plus one (20 + 1 = 21). A smaller value hides
        ' the trailing entries, and a larger one points past the end of the array.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Count = 21
        ' Only the selected entry's data is taken from this list, not the whole collection.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.ExtractDataOfSelectedItemOnly = True
        ' -1 means nothing is selected, so the list starts with no command chosen until the user
        ' picks one.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        ' This label is set on the collection itself, not on any single entry.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.ParentName = "Netsh DHCP Server Show"

        ' Every entry below follows the same pattern: display text, netsh switch, syntax position,
        ' index, leaf flag, double-click flag and submenu. The array slot and the Index value must
        ' match.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(0).DisplayName = "All"
        ' This switch equals the label lower-cased with its spaces dropped, and most entries
        ' follow that rule: "Audit log" gives "auditlog" and "M scope" gives "mscope". Slot 4
        ' ("Detect confl retr" against "detectconflictretry") and slot 9 ("Option definition"
        ' against "optiondef") do not follow it, and slot 20 differs only by its capital N. A
        ' switch therefore cannot be computed from its label, and each one is written out.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(0).Switch = "all"
        ' All 21 entries use position 6, so they are alternatives for the same place in the
        ' command. Only one of them fills that slot at a time.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(0).SyntaxPosition = 6
        ' Index repeats the array slot (0 here). It must be kept in step by hand if entries are
        ' inserted or reordered.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(0).Index = 0
        ' Double-clicking this entry runs the command directly, without first walking further into
        ' a submenu.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(0).ExecuteOnDBLClick = True
        ' Marked as a leaf even though a submenu is attached on the next line.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(0).IsLeaf = True
        ' The same initializer is called once for each leaf entry in this list. Each call's result
        ' is assigned to only one entry.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(0).SubCommandsCollection = InitializeNetshDHCPServerShowAllData()

        ' From this slot on, IsLeaf is assigned before ExecuteOnDBLClick, the reverse of slot 0.
        ' Each of those two lines sets a different property of the same entry, and no line in this
        ' function reads either value back.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).DisplayName = "Audit log"
        ' The label has two words and the switch has one. Editing the label alone leaves this
        ' keyword, and so what the entry puts on the command line, unchanged.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).Switch = "auditlog"
        ' Every one of the 21 entries repeats the literal 6 instead of sharing a constant. Moving
        ' this whole list to another syntax position means editing all 21 lines, and any line that
        ' is missed keeps its entry at the old place.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SyntaxPosition = 6
        ' Worked example of an insertion: a new entry at slot 1 pushes "Audit log" to slot 2.
        ' Every later entry's Item(n) path and Index value then rises by one, so "Nap Def Fail"
        ' ends at 21. The ReDim bound must also become 21 and Count must become 22.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).Index = 1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).IsLeaf = True
        ' Double-click execution is enabled on all 21 entries, including slots 9 and 10, which
        ' have no IsLeaf line.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).ExecuteOnDBLClick = True
        ' Reuses the same submenu initializer as "All", so every leaf entry in this list gets the
        ' same set of choices.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection = InitializeNetshDHCPServerShowAllData()


        ' Slots 0 to 12 are in alphabetical order of their switches, from "all" through
        ' "superscope". Slot 13 ("server") breaks that order, because "server" sorts before
        ' "superscope", and slots 13 to 20 are not sorted. The position of a new entry is
        ' therefore a choice, not something a sort would give.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(2).DisplayName = "Bindings"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(2).Switch = "bindings"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(2).SyntaxPosition = 6
        ' The .Item(2) calls inside the path pick nodes on the levels above, whereas Index = 2
        ' names this entry's own slot in the show list. The same digit means two unrelated things
        ' on this line.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(2).Index = 2
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(2).IsLeaf = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(2).ExecuteOnDBLClick = True
        ' Across the whole function this initializer runs 19 times, once for each of slots 0 to 8
        ' and 11 to 20. Any cost or side effect inside it is paid 19 times whenever this show list
        ' is built.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(2).SubCommandsCollection = InitializeNetshDHCPServerShowAllData()

        ' Three labels contain the word class: this one at slot 3, "User class" at slot 16 and
        ' "Vendor class" at slot 17. Each has its own switch ("class", "userclass",
        ' "vendorclass"), so they are separate choices for position 6, not variants of one entry.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(3).DisplayName = "Class"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(3).Switch = "class"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(3).SyntaxPosition = 6
        ' Index 3 matches the final Item(3) in this line's path. A mismatch would leave the stored
        ' Index naming a different slot from the one that holds the entry.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(3).Index = 3
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(3).IsLeaf = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(3).ExecuteOnDBLClick = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(3).SubCommandsCollection = InitializeNetshDHCPServerShowAllData()


        ' The display text is shortened for the list. FullName carries the spelled-out title, and
        ' it is set only on entries whose DisplayName is abbreviated.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(4).DisplayName = "Detect confl retr"
        ' Only some entries set FullName. Code that reads it must cope with entries where it was
        ' never assigned.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(4).FullName = "Conflict Detection Retries"
        ' Switch is the literal keyword placed into the netsh command line. It differs from
        ' DisplayName, so editing the visible text does not change what is run.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(4).Switch = "detectconflictretry"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(4).SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(4).Index = 4
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(4).IsLeaf = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(4).ExecuteOnDBLClick = True
        ' Apart from the extra FullName line, abbreviated entries are built the same way as the
        ' plain ones: leaf flag, double-click flag and the same submenu initializer.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(4).SubCommandsCollection = InitializeNetshDHCPServerShowAllData()


        ' Abbreviated display text again, so FullName is set on the next line.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(5).DisplayName = "DNS config"
        ' FullName is set on five entries in all: slots 4, 5, 7, 8 and 14. Each of these has a
        ' shortened label, such as "DNS config" here, which expands to "DNS Configuration". The
        ' other sixteen entries leave FullName unassigned in this function.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(5).FullName = "DNS Configuration"
        ' The label rule from slot 0 holds here even though the label is shortened: "DNS config"
        ' lower-cased with its space removed gives exactly "dnsconfig".
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(5).Switch = "dnsconfig"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(5).SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(5).Index = 5
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(5).IsLeaf = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(5).ExecuteOnDBLClick = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(5).SubCommandsCollection = InitializeNetshDHCPServerShowAllData()


        ' Slot 6 sits next to "DNS config" but gets no FullName, which matches FullName appearing
        ' only on shortened labels. What decides it is the wording of the label, not the topic of
        ' the entry.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(6).DisplayName = "DNS credentials"
        ' The switches at slots 5 and 6 share the prefix "dns" and differ only from the fourth
        ' character on ("config" against "credentials"). Only a comparison of the whole string
        ' tells them apart.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(6).Switch = "dnscredentials"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(6).SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(6).Index = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(6).IsLeaf = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(6).ExecuteOnDBLClick = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(6).SubCommandsCollection = InitializeNetshDHCPServerShowAllData()


        ' Abbreviated display text, with the expanded name kept in FullName.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(7).DisplayName = "MIB info"
        ' FullName expands both words of "MIB info", but the switch "mibinfo" follows the
        ' lower-case, no-space rule applied to the short label, not to the long name.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(7).FullName = "Management Information Base Information"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(7).Switch = "mibinfo"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(7).SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(7).Index = 7
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(7).IsLeaf = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(7).ExecuteOnDBLClick = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(7).SubCommandsCollection = InitializeNetshDHCPServerShowAllData()


        ' Abbreviated display text, with the expanded name kept in FullName.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(8).DisplayName = "M scope"
        ' "M scope" shortens a whole word to one letter, yet its switch "mscope" still equals the
        ' label lower-cased without the space. Of the five entries that have a FullName, slot 4 is
        ' the only one that breaks that rule.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(8).FullName = "Multicast Scope"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(8).Switch = "mscope"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(8).SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(8).Index = 8
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(8).IsLeaf = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(8).ExecuteOnDBLClick = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(8).SubCommandsCollection = InitializeNetshDHCPServerShowAllData()


        ' Unlike the leaf entries, this entry sets no IsLeaf and assigns no submenu here.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(9).DisplayName = "Option definition"
        ' In this line the path's first .Item(9) picks the node that owns the whole show list,
        ' while the final .Item(9) picks slot 9 inside it, the "Option definition" entry. Changing
        ' one of these nines does not mean changing the other.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(9).Switch = "optiondef"
        ' Option definition keeps syntax position 6 like its siblings, even though its subtree
        ' comes from a different initializer. Which initializer is used does not move the entry
        ' within the command.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(9).SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(9).Index = 9
        ' Double-click execution is still enabled even though this entry is not flagged as a leaf.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(9).ExecuteOnDBLClick = True
        ' This is called after the ReDim and after slot 9 has been filled. That way, whatever it
        ' writes under this branch lands on slots that already exist. Moving the ReDim below this
        ' call would discard that work. It is handed parentIndeX_ rather than returning a
        ' collection, so it has to follow the same path into the tree.
        InitializeNetshDHCPServerServerShowOptionDefData(parentIndeX_)

        ' Built the same way as "Option definition": no IsLeaf flag, and no submenu is assigned on
        ' these lines.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(10).DisplayName = "Option value"
        ' The switch "optiondef" at slot 9 is shorter than its label, but "Option value" maps to
        ' "optionvalue" by the plain lower-case, no-space rule.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(10).Switch = "optionvalue"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(10).SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(10).Index = 10
        ' This is the fifth property set on slot 10 (label, switch, position, Index,
        ' double-click). All five are assigned before the call on the next line runs.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(10).ExecuteOnDBLClick = True
        ' Like the call for slot 9, this runs after the ReDim and is handed parentIndeX_, so it
        ' addresses this same branch of the tree.
        InitializeNetshDHCPServerServerShowOptionValueData(parentIndeX_)

        ' The entries from here on return to the leaf pattern, with the shared submenu
        ' initializer.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(11).DisplayName = "Scope"
        ' Slots 11 and 12 continue the run that began at slot 0, sorted alphabetically by switch
        ' ("scope", then "superscope"). This is the last stretch where that order holds.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(11).Switch = "scope"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(11).SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(11).Index = 11
        ' IsLeaf returns here after being left out on slots 9 and 10. Of the 21 entries, those two
        ' are the only ones without an IsLeaf line.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(11).IsLeaf = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(11).ExecuteOnDBLClick = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(11).SubCommandsCollection = InitializeNetshDHCPServerShowAllData()


        ' "Super scope" has two words in its label and one in its switch. Unlike "M scope", it
        ' gets no FullName, because its label is not shortened.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(12).DisplayName = "Super scope"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(12).Switch = "superscope"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(12).SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(12).Index = 12
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(12).IsLeaf = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(12).ExecuteOnDBLClick = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(12).SubCommandsCollection = InitializeNetshDHCPServerShowAllData()


        ' This switch, "server", is a word that also appears in the list's ParentName. Here it is
        ' still an ordinary leaf at the same syntax position 6 as the others.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(13).DisplayName = "Server"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(13).Switch = "server"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(13).SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(13).Index = 13
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(13).IsLeaf = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(13).ExecuteOnDBLClick = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(13).SubCommandsCollection = InitializeNetshDHCPServerShowAllData()

        ' Abbreviated display text, with the expanded name kept in FullName.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(14).DisplayName = "DB properties"
        ' Slot 14 is the fifth and last entry with a FullName, expanding the label "DB properties"
        ' to "Database Properties". Its switch "dbproperties" still follows the lower-case,
        ' no-space rule.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(14).FullName = "Database Properties"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(14).Switch = "dbproperties"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(14).SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(14).Index = 14
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(14).IsLeaf = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(14).ExecuteOnDBLClick = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(14).SubCommandsCollection = InitializeNetshDHCPServerShowAllData()


        ' "serverstatus" is a separate switch from "server" at slot 13. Both start with "server",
        ' so only the full string tells them apart.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(15).DisplayName = "Server status"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(15).Switch = "serverstatus"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(15).SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(15).Index = 15
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(15).IsLeaf = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(15).ExecuteOnDBLClick = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(15).SubCommandsCollection = InitializeNetshDHCPServerShowAllData()


        ' Slots 16 and 17 are built identically except for their label, switch and Index. To copy
        ' one block as a new entry, change those three values and also the slot number in every
        ' Item(n) path of the block.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(16).DisplayName = "User class"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(16).Switch = "userclass"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(16).SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(16).Index = 16
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(16).IsLeaf = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(16).ExecuteOnDBLClick = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(16).SubCommandsCollection = InitializeNetshDHCPServerShowAllData()

        ' "Vendor class" pairs with "User class" above. Together with "Class" at slot 3, these are
        ' the three switches in this list that end in "class".
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(17).DisplayName = "Vendor class"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(17).Switch = "vendorclass"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(17).SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(17).Index = 17
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(17).IsLeaf = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(17).ExecuteOnDBLClick = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(17).SubCommandsCollection = InitializeNetshDHCPServerShowAllData()

        ' Version is one of six one-word labels (All, Bindings, Class, Scope, Server, Version).
        ' For each of these, the switch is simply the label lower-cased.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(18).DisplayName = "Version"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(18).Switch = "version"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(18).SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(18).Index = 18
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(18).IsLeaf = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(18).ExecuteOnDBLClick = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(18).SubCommandsCollection = InitializeNetshDHCPServerShowAllData()

        ' The two NAP entries spell the acronym differently in their labels: "NAP state" here and
        ' "Nap Def Fail" at slot 20. The labels are display text only, and their switches are
        ' "napstate" and "Napdeffail".
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(19).DisplayName = "NAP state"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(19).Switch = "napstate"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(19).SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(19).Index = 19
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(19).IsLeaf = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(19).ExecuteOnDBLClick = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(19).SubCommandsCollection = InitializeNetshDHCPServerShowAllData()

        ' The Switch on the next line starts with a capital letter, while the other switches are
        ' all lower case.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(20).DisplayName = "Nap Def Fail"
        ' A case-sensitive comparison, such as String.Equals or = under Option Compare Binary,
        ' treats "Napdeffail" and "napdeffail" as different strings. Code that matches switches
        ' that way will not find this entry under the all-lower-case form.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(20).Switch = "Napdeffail"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(20).SyntaxPosition = 6
        ' The last slot is 20, which matches the ReDim upper bound and Count - 1. Any entry added
        ' after this one needs both of those raised first.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(20).Index = 20
        ' As in slots 0 to 8 and 11 to 19, IsLeaf is set here. That makes slot 20 the last of the
        ' 19 entries flagged as leaves.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(20).IsLeaf = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(20).ExecuteOnDBLClick = True
        ' This is the 19th and final call to the shared submenu initializer. The function ends
        ' right after it, so slot 20 is the last entry written into this branch.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection.Item(20).SubCommandsCollection = InitializeNetshDHCPServerShowAllData()
    End Function

End Module
