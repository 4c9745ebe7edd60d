''' <summary>
''' Builds the top-level menu of dfsutil sub commands as seven entries: Add, Help, Map, Move,
''' Remove, Un-map and View. Each entry carries its switch, and every entry except Help also carries
''' a child collection from the matching builder in the other DFSCmd modules. The shared counter
''' globalNextSyntaxPosition_ is raised by one before any entry is made. Every entry then takes that
''' raised value, and each child builder reads the counter on entry and numbers its own items from
''' the next slot up. The counter is lowered again before returning.
''' </summary>
Module DFSCmd
#Region "Function: InitializeDFSCmdData"
    ''// collection of dfsutil sub commands ///
    Public Function InitializeDFSCmdData() As MyCommandItemCollection
        Dim DFSCmdData As New MyCommandItemCollection
        With DFSCmdData
            ' True at this level only; every child builder sets it False, so this is the one
            ' collection whose extraction is limited to the selected entry.
            .ExtractDataOfSelectedItemOnly = True
            ' -1 means no entry starts out selected; valid indexes run from 0 to Count - 1.
            .CurrentlySelectedItemIndex = -1
            ' Starts at -1 and is bumped before each entry, so the first entry lands at index 0
            ' and mvIndex ends at 6.
            Dim mvIndex As Integer = -1

            ''// Dfsutil Commands ///
            globalNextSyntaxPosition_ += 1

            '/' add
            mvIndex += 1
            ' ReDim Preserve grows the array by one slot and keeps the entries already stored, so
            ' the array length stays at mvIndex + 1.
            ReDim Preserve .Item(mvIndex)
            .Item(mvIndex).DisplayName = "Add"
            .Item(mvIndex).Description = "Add a replica to a Distributed File System (DFS) volume"
            .Item(mvIndex).SyntaxPosition = globalNextSyntaxPosition_
            .Item(mvIndex).Switch = "/add"
            .Item(mvIndex).Index = mvIndex
            ' The child builder reads globalNextSyntaxPosition_ as its base, so this call must
            ' come after the counter was raised; with the counter at 2 here, the Add items take
            ' positions 3, 4 and 5.
            .Item(mvIndex).SubCommandsCollection = InitializeDFSCmdAddData()

            '/' help
            mvIndex += 1
            ReDim Preserve .Item(mvIndex)
            .Item(mvIndex).DisplayName = "Help"
            .Item(mvIndex).SyntaxPosition = globalNextSyntaxPosition_
            .Item(mvIndex).Switch = "/help"
            .Item(mvIndex).Index = mvIndex
            ' Help has no Description and no child collection; it is flagged ExecuteOnDBLClick
            ' instead.
            .Item(mvIndex).ExecuteOnDBLClick = True

            '/' map
            mvIndex += 1
            ReDim Preserve .Item(mvIndex)
            .Item(mvIndex).DisplayName = "Map"
            .Item(mvIndex).Description = "Create a Distributed File System (DFS) volume; map a DFS path to a server path"
            .Item(mvIndex).SyntaxPosition = globalNextSyntaxPosition_
            .Item(mvIndex).Switch = "/map"
            .Item(mvIndex).Index = mvIndex
            .Item(mvIndex).SubCommandsCollection = InitializeDFSCmdMapData()

            '/' move
            mvIndex += 1
            ReDim Preserve .Item(mvIndex)
            .Item(mvIndex).DisplayName = "Move"
            .Item(mvIndex).Description = "Move a folder that is in the Distributed File System (DFS) to a different logical path"
            .Item(mvIndex).SyntaxPosition = globalNextSyntaxPosition_
            .Item(mvIndex).Switch = "/move"
            .Item(mvIndex).Index = mvIndex
            .Item(mvIndex).SubCommandsCollection = InitializeDFSCmdMoveData()

            '/' remove
            mvIndex += 1
            ReDim Preserve .Item(mvIndex)
            .Item(mvIndex).DisplayName = "Remove"
            .Item(mvIndex).Description = "Remove a replica from a Distributed File System (DFS) volume"
            .Item(mvIndex).SyntaxPosition = globalNextSyntaxPosition_
            .Item(mvIndex).Switch = "/remove"
            .Item(mvIndex).Index = mvIndex
            .Item(mvIndex).SubCommandsCollection = InitializeDFSCmdRemoveData()

            '/' unmap
            mvIndex += 1
            ReDim Preserve .Item(mvIndex)
            .Item(mvIndex).DisplayName = "Un-map"
            .Item(mvIndex).Description = "Delete a Distributed File System (DFS) volume; remove all its replicas"
            .Item(mvIndex).SyntaxPosition = globalNextSyntaxPosition_
            .Item(mvIndex).Switch = "/unmap"
            .Item(mvIndex).Index = mvIndex
            .Item(mvIndex).SubCommandsCollection = InitializeDFSCmdUnmapData()

            '/' view
            mvIndex += 1
            ReDim Preserve .Item(mvIndex)
            .Item(mvIndex).DisplayName = "View"
            .Item(mvIndex).Description = "View all the volumes in the Distributed File System (DFS)"
            .Item(mvIndex).SyntaxPosition = globalNextSyntaxPosition_
            .Item(mvIndex).Switch = "/view"
            .Item(mvIndex).Index = mvIndex
            .Item(mvIndex).SubCommandsCollection = InitializeDFSCmdViewData()

            ' Count is set once, after the last entry: mvIndex 6 gives 7, matching the array
            ' length.
            .Count = mvIndex + 1
            ' Undoes the earlier increment, so the caller sees the counter it passed in, e.g. 1 on
            ' entry, 2 during the build and 1 again on return.
            globalNextSyntaxPosition_ -= 1

            Return DFSCmdData
        End With
    End Function
#End Region
End Module
