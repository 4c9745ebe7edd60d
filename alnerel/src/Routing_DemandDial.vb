''' <summary>
''' Builds the top menu level for the demand-dial routing commands, which has six entries: add
''' interface, delete interface, dump, help, set and show. Each entry has a command switch, and the
''' add, delete, set and show entries each hang a nested collection built by another initializer.
''' One syntax position is taken from the shared counter globalNextSyntaxPosition_ on entry and
''' given to every entry at this level. The counter is wound back to that value before each child
''' initializer runs, so sibling subtrees all start numbering from the same next position.
''' </summary>
Module Routing_DemandDial

    Function InitializeNetshRoutingDemandDialData() As MyCommandItemCollection
        Dim coll As MyCommandItemCollection
        coll.ExtractDataOfSelectedItemOnly = True
        coll.CurrentlySelectedItemIndex = -1
        ' count starts at -1 and is bumped before each ReDim Preserve, so it is always the index
        ' of the entry being filled; the final Count is count + 1, which is 6 here.
        Dim count As Integer = -1
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
        Dim tmpPos As Integer = globalNextSyntaxPosition_

        count = count + 1
        ' Resetting the counter undoes whatever the previous sibling's subtree advanced it to;
        ' entering with the counter at 3 gives tmpPos 4, and each child initializer then bumps it
        ' to 5 for its own level.
        globalNextSyntaxPosition_ = tmpPos
        ReDim Preserve coll.Item(count)
        coll.Item(count).DisplayName = "Add interface"
        coll.Item(count).SyntaxPosition = tmpPos
        coll.Item(count).Switch = "add interface"
        coll.Item(count).Index = count
        coll.Item(count).SubCommandsCollection = InitializeNetshRoutingDemandDialAddInterfaceData()

        count = count + 1
        globalNextSyntaxPosition_ = tmpPos
        ReDim Preserve coll.Item(count)
        coll.Item(count).DisplayName = "Delete interface"
        coll.Item(count).FullName = "Delete interface"
        coll.Item(count).SyntaxPosition = tmpPos
        coll.Item(count).Switch = "delete interface"
        coll.Item(count).Index = count
        coll.Item(count).SubCommandsCollection = InitializeNetshRoutingDemandDialDeleteInterfaceData()
        count = count + 1

        ReDim Preserve coll.Item(count)
        coll.Item(count).DisplayName = "Dump"
        coll.Item(count).FullName = "display configuration script"
        coll.Item(count).SyntaxPosition = tmpPos
        coll.Item(count).Switch = "dump"
        coll.Item(count).Index = count
        ' Dump and Help have no nested collection and are flagged to run on double-click instead.
        coll.Item(count).ExecuteOnDBLClick = True

        count = count + 1
        ReDim Preserve coll.Item(count)
        coll.Item(count).DisplayName = "Help"
        coll.Item(count).SyntaxPosition = tmpPos
        coll.Item(count).Switch = "?"
        coll.Item(count).Index = count
        coll.Item(count).ExecuteOnDBLClick = True

        count = count + 1
        globalNextSyntaxPosition_ = tmpPos
        ReDim Preserve coll.Item(count)
        coll.Item(count).DisplayName = "Set"
        coll.Item(count).FullName = "set configuration entry"
        coll.Item(count).SyntaxPosition = tmpPos
        coll.Item(count).Switch = "set"
        coll.Item(count).Index = count
        coll.Item(count).SubCommandsCollection = InitializeNetshRoutingDemandDialSetData()


        count = count + 1
        globalNextSyntaxPosition_ = tmpPos
        ReDim Preserve coll.Item(count)
        coll.Item(count).DisplayName = "Show"
        coll.Item(count).FullName = "show configuration information"
        coll.Item(count).SyntaxPosition = tmpPos
        coll.Item(count).Switch = "show"
        coll.Item(count).Index = count
        coll.Item(count).SubCommandsCollection = InitializeNetshRoutingDemandDialShowData()


        coll.Count = count + 1
        Return coll
    End Function


End Module
