Module DFSUtil_Advanced
    ''' <summary>
    ''' Top-level list of advanced commands. Each entry holds its switch, its syntax position and
    ''' the sub-collection built by its own builder. The entries are kept in alphabetical order of
    ''' DisplayName, and index follows insertion order.
    ''' </summary>
    Public Function InietializeDFSUtilAdvancedData() As MyCommandItemCollection

        ' allocate a new myCommandItemCollection structure
        Dim myDfsUtilAdvItmsColStr As New MyCommandItemCollection

        ' do not show all of the switch contents
        ' normally the os shell launches the external program
        ' with the file path and then passes on the rest of the
        ' arguments. The external program will in turn
        ' treat the first argument as the only argument associated
        ' with the launching switch. But this is not the case with
        ' the comorgmgt utility program. This program treats
        ' each argument in a  sequence. This means that the first
        ' argument could be the list, the second could be the
        ' search string, and the third could the search scope,
        ' and the forth would be the search filter. There are a
        ' couple of possible solutions to this problem. The first
        ' is to have a dialog form for each switch and allow
        ' the user to set all of the view options. This approach
        ' violates the sense of convenice and may not be what
        ' the user wants. A second approach would be to allow
        ' the user to set each value independently and build the
        ' cumulative commandline switch string. When the user
        ' is done, he can double click to execute the command.
        ' This solution appear to work iniit. But it requires
        ' that for each switch item, the contents are displayed
        ' in the gridview. This will render the status gridview
        ' to have a large number of sub items. Comorgmgt can
        ' handle this, but it will dgrade performance.
        ' A different solution is to specify the default operation
        ' of a command in the parent collection. If the default
        ' values are inadequate then the user can expand the
        ' parent collection and then set the appropriate values.
        myDfsUtilAdvItmsColStr.ExtractDataOfSelectedItemOnly = True

        myDfsUtilAdvItmsColStr.CurrentlySelectedItemIndex = -1

        Dim nIndex As Integer = -1

        ' Raised one level before any sub-collection is built. Every builder called below reads
        ' the raised value as its base, and the positions of this level's switches are computed
        ' from it. The decrement near the end restores it, so the two must stay paired.
        globalNextSyntaxPosition_ += 1

        nIndex += 1
        ReDim Preserve myDfsUtilAdvItmsColStr.Item(nIndex)
        With myDfsUtilAdvItmsColStr.Item(nIndex)
            .DisplayName = "Check blob"
            .Description = "get the raw blob of a root and perform a set of basic consistency checks on it"
            .SyntaxPosition = globalNextSyntaxPosition_ + 1
            .Switch = "/checkblob"
            .Index = nIndex
            .SubCommandsCollection = InitializeDFSUtilAdvancedCheckBlobData()
        End With


        nIndex += 1
        ReDim Preserve myDfsUtilAdvItmsColStr.Item(nIndex)
        With myDfsUtilAdvItmsColStr.Item(nIndex)
            .DisplayName = "Clean"
            .Description = "remove a reference to an obsolete root from a host machine"
            .SyntaxPosition = globalNextSyntaxPosition_
            .Switch = "/clean"
            .Index = nIndex
            .SubCommandsCollection = InitializeDFSUtilAdvancedCleanData()
        End With

        nIndex += 1
        ReDim Preserve myDfsUtilAdvItmsColStr.Item(nIndex)
        With myDfsUtilAdvItmsColStr.Item(nIndex)
            .DisplayName = "Display blob"
            .Description = "display the blob contents from a file"
            .SyntaxPosition = globalNextSyntaxPosition_
            .Switch = "/displayblob"
            .Index = nIndex
            .SubCommandsCollection = InitializeDFSUtilAdvancedDisplayBlobData()
        End With

        nIndex += 1
        ReDim Preserve myDfsUtilAdvItmsColStr.Item(nIndex)
        With myDfsUtilAdvItmsColStr.Item(nIndex)
            .DisplayName = "Export blob"
            .Description = "get the raw blob and write it to a file or display blob contents"
            .SyntaxPosition = globalNextSyntaxPosition_ + 1
            .Switch = "/exportblob"
            .Index = nIndex
            .SubCommandsCollection = InitializeDFSUtilAdvancedExportBlobData()
        End With

        nIndex += 1
        ReDim Preserve myDfsUtilAdvItmsColStr.Item(nIndex)
        With myDfsUtilAdvItmsColStr.Item(nIndex)
            .DisplayName = "In site"
            .Description = "manage client access to replicas"
            .SyntaxPosition = globalNextSyntaxPosition_ + 1
            .Switch = "/insite"
            .Index = nIndex
            .SubCommandsCollection = InitializeDFSUtilAdvancedInSiteData()
        End With

        nIndex += 1
        ReDim Preserve myDfsUtilAdvItmsColStr.Item(nIndex)
        With myDfsUtilAdvItmsColStr.Item(nIndex)
            .DisplayName = "Rename FT root"
            .FullName = "Rename fault tolerant Root"
            .Description = "rename DFS references to a renamed domain"
            .SyntaxPosition = globalNextSyntaxPosition_ + 1
            .Switch = "/renameftroot"
            .Index = nIndex
            .SubCommandsCollection = InitializeDFSUtilAdvancedRenameFtRootData()
        End With

        nIndex += 1
        ReDim Preserve myDfsUtilAdvItmsColStr.Item(nIndex)
        With myDfsUtilAdvItmsColStr.Item(nIndex)
            .DisplayName = "Root scalability"
            .Description = "increase performance of large (deployments) of DFS namespaces"
            ' Uses + 1 because this builder puts its first item at the base and leaves the next
            ' slot empty. If both used the same value, this switch and the namespace name would
            ' share one position.
            .SyntaxPosition = globalNextSyntaxPosition_ + 1
            .Switch = "/rootscalability"
            .Index = nIndex
            .SubCommandsCollection = InitializeDFSUtilAdvancedRootScalabilityData()
        End With

        nIndex += 1
        ReDim Preserve myDfsUtilAdvItmsColStr.Item(nIndex)
        With myDfsUtilAdvItmsColStr.Item(nIndex)
            .DisplayName = "Site costing"
            .Description = "ensure that inter-site costs are taken in to account when a client accesses replicas that are on sites different from that of the client"
            ' Same layout as root scalability: the child's name is at the base, this switch at
            ' base + 1, and the action at base + 2.
            .SyntaxPosition = globalNextSyntaxPosition_ + 1
            .Switch = "/sitecosting"
            .Index = nIndex
            .SubCommandsCollection = InitializeDFSUtilAdvancedSiteCostingData()
        End With

        nIndex += 1
        ReDim Preserve myDfsUtilAdvItmsColStr.Item(nIndex)
        With myDfsUtilAdvItmsColStr.Item(nIndex)
            .DisplayName = "Unmap FT root"
            .FullName = "Unmap fault tolerant Root"
            .Description = "delete DFS references to an obsolete fault-tolerant root replica"
            ' Uses the base itself because this builder raises its own position before its first
            ' item. With a base of 3, the switch is at 3 and the namespace name at 4.
            .SyntaxPosition = globalNextSyntaxPosition_
            .Switch = "/unmapftroot"
            .Index = nIndex
            .SubCommandsCollection = InitializeDFSUtilAdvancedUnmapFtRootData()
        End With

        nIndex += 1
        ReDim Preserve myDfsUtilAdvItmsColStr.Item(nIndex)
        With myDfsUtilAdvItmsColStr.Item(nIndex)
            .DisplayName = "View DFS dirs"
            .FullName = "View DFS Directories"
            .Description = "list all existing DFS reparse directories in a volume"
            ' Uses the base itself. This builder's items use fixed positions starting at 2 and do
            ' not read globalNextSyntaxPosition_.
            .SyntaxPosition = globalNextSyntaxPosition_
            .Switch = "/viewdfsdirs"
            .Index = nIndex
            .SubCommandsCollection = InitializeDFSUtilAdvancedViewDfsDirsData()
        End With

        nIndex += 1
        ReDim Preserve myDfsUtilAdvItmsColStr.Item(nIndex)
        With myDfsUtilAdvItmsColStr.Item(nIndex)
            .DisplayName = "W2k site table"
            .Description = "Win2000 static site table"
            ' No switch is set here. Its children carry their own /…Win2kStaticSiteTable switches,
            ' and W2kSiteTable raises the base once more before building them.
            .SyntaxPosition = globalNextSyntaxPosition_
            .Index = nIndex
            .SubCommandsCollection = InitializeDFSUtilAdvancedW2kSiteTableData()
        End With

        ' Lowered back to its value on entry, so later sibling lists are positioned from the
        ' original base.
        globalNextSyntaxPosition_ -= 1

        ' Eleven entries leave nIndex at 10, so Count is 11.
        myDfsUtilAdvItmsColStr.Count = (nIndex + 1)

        Return myDfsUtilAdvItmsColStr

    End Function

End Module
