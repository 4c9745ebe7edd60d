''' <summary>
''' Builds the leaf option list for the /unmapftroot entry: the namespace name, the root replica
''' server and the root replica share, each taken from a shared switch builder, followed by a help
''' entry. The parent places its own switch at globalNextSyntaxPosition_ itself, so every entry here
''' sits at least one position above that base. The local counter is advanced before each entry, and
''' the shared global is only read.
''' </summary>
Module DFSUtil_Advanced_UnmapFtRoot
    Public Function InitializeDFSUtilAdvancedUnmapFtRootData() As MyCommandItemCollection

        ' allocate a new myCommandItemCollection structure
        Dim myDfsUtilAdvUnmapFtRootItmsColStr As New MyCommandItemCollection
        ' As in the other leaf lists, selection-only extraction is off, the list ends its branch,
        ' and no entry starts out selected.
        myDfsUtilAdvUnmapFtRootItmsColStr.ExtractDataOfSelectedItemOnly = False
        myDfsUtilAdvUnmapFtRootItmsColStr.IsEndOfBranch = True
        myDfsUtilAdvUnmapFtRootItmsColStr.CurrentlySelectedItemIndex = -1

        Dim myCommandItemStr As New MyCommandItem
        Dim nIndex As Integer = -1

        Dim localSyntaxPos As Integer = globalNextSyntaxPosition_

        ' the dfs namespace server shared switch
        nIndex += 1
        ' The position is raised before the first item because the parent places /unmapftroot at
        ' globalNextSyntaxPosition_ itself. With a base of 3: switch 3, name 4, server 5, share 6, /?
        ' 7.
        localSyntaxPos += 1
        ReDim Preserve myDfsUtilAdvUnmapFtRootItmsColStr.Item(nIndex)
        myDfsUtilAdvUnmapFtRootItmsColStr.Item(nIndex) = InitializeDFSUtilDFSNameSharedSwitchData()
        myDfsUtilAdvUnmapFtRootItmsColStr.Item(nIndex).index = nIndex
        myDfsUtilAdvUnmapFtRootItmsColStr.Item(nIndex).syntaxPosition = localSyntaxPos

        ' the root replica server shared switch
        nIndex += 1
        localSyntaxPos += 1
        ReDim Preserve myDfsUtilAdvUnmapFtRootItmsColStr.Item(nIndex)
        ' After the shared server item is stored, its DisplayName is replaced so this list labels
        ' it Root Replica Server; its index and position are set the same way as for the name
        ' item.
        myDfsUtilAdvUnmapFtRootItmsColStr.Item(nIndex) = InitializeDFSUtilServerSharedSwitchData()
        myDfsUtilAdvUnmapFtRootItmsColStr.Item(nIndex).DisplayName = "Root Replica Server"
        myDfsUtilAdvUnmapFtRootItmsColStr.Item(nIndex).index = nIndex
        myDfsUtilAdvUnmapFtRootItmsColStr.Item(nIndex).syntaxPosition = localSyntaxPos

        ' the root replica share shared switch
        nIndex += 1
        localSyntaxPos += 1
        ReDim Preserve myDfsUtilAdvUnmapFtRootItmsColStr.Item(nIndex)
        ' The share item follows the same pattern: it is stored from the shared builder,
        ' relabelled as Root Replica Share, and placed one position after the server.
        myDfsUtilAdvUnmapFtRootItmsColStr.Item(nIndex) = InitializeDFSUtilShareSharedSwitchData()
        myDfsUtilAdvUnmapFtRootItmsColStr.Item(nIndex).DisplayName = "Root Replica Share"
        myDfsUtilAdvUnmapFtRootItmsColStr.Item(nIndex).index = nIndex
        myDfsUtilAdvUnmapFtRootItmsColStr.Item(nIndex).syntaxPosition = localSyntaxPos

        ' ==============================================================
        ' quick check help section
        ' ==============================================================

        Dim myCommandItemHelpStr As New MyCommandItem

        ' Help takes the next position after the share and starts from a plain New item rather
        ' than from InitializeMyCommandItem.
        nIndex += 1
        localSyntaxPos += 1

        With myCommandItemHelpStr
            .index = nIndex
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .syntaxPosition = localSyntaxPos

            ReDim Preserve myDfsUtilAdvUnmapFtRootItmsColStr.Item(nIndex)
            myDfsUtilAdvUnmapFtRootItmsColStr.Item(nIndex) = myCommandItemHelpStr
        End With

        ' Four entries leave nIndex at 3, so Count becomes 4.
        myDfsUtilAdvUnmapFtRootItmsColStr.Count = (nIndex + 1)

        Return myDfsUtilAdvUnmapFtRootItmsColStr

    End Function
End Module
