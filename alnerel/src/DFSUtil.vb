''' <summary>
''' Builds the top level of the menu tree for the dfsutil command: ten items, each naming a command
''' area, and all but the final Help item get a child collection from their own initializer. The
''' shared counter globalNextSyntaxPosition_ serves as the current depth. It is raised before any
''' item is made, stamped on every item here, and lowered just before return. Each nested
''' initializer called along the way therefore sees a value one higher, and calls must pair up so
''' that siblings keep the same value.
''' </summary>
Module DFSUtil
    Function InitializeDFSUtilData() As MyCommandItemCollection
        Dim result As New MyCommandItemCollection

        ' Marks this as a branch collection; the leaf collections further down set this to False
        ' and set IsEndOfBranch to True instead.
        result.ExtractDataOfSelectedItemOnly = True
        ' Starts with no selection, since -1 lies below every valid index, which runs from 0 to
        ' Count - 1.
        result.CurrentlySelectedItemIndex = -1

        ' Starts one below zero so that each block can increment first and then use the new value
        ' as both the array slot and the Index.
        Dim index As Integer = -1

        ' Raises the depth before building any item; if the counter starts at 0, every item here
        ' gets 1, and the items of the child collections built below get 2.
        globalNextSyntaxPosition_ += 1

        index += 1
        ' ReDim Preserve grows the array by one slot and keeps the items already filled in, so the
        ' array length always equals index + 1.
        ReDim Preserve result.Item(index)
        ' This item sets no Switch, unlike its siblings.
        result.Item(index).DisplayName = "Old Client"
        result.Item(index).Description = "Original Dfsutil syntax"
        result.Item(index).SyntaxPosition = globalNextSyntaxPosition_
        result.Item(index).Index = index
        ' The child initializer runs while the counter is raised and brings it back to the same
        ' value before returning, so the next sibling still gets the same SyntaxPosition.
        result.Item(index).SubCommandsCollection = _
            InitializeDFSUtilOldCliData()

        index += 1
        ReDim Preserve result.Item(index)
        result.Item(index).DisplayName = "Root"
        result.Item(index).Description = "Display, create, remove, import, or export namespace roots."
        result.Item(index).SyntaxPosition = globalNextSyntaxPosition_
        result.Item(index).Switch = "root"
        result.Item(index).Index = index
        ' Only the Root item sets IncludeInHelpSyntax in this collection.
        result.Item(index).IncludeInHelpSyntax = True
        result.Item(index).SubCommandsCollection = _
            InitializeDFSUtilRootData()

        index += 1
        ReDim Preserve result.Item(index)
        result.Item(index).DisplayName = "Link"
        result.Item(index).Description = "Display, create, remove, or move folders (links)"
        result.Item(index).SyntaxPosition = globalNextSyntaxPosition_
        result.Item(index).Switch = "link"
        result.Item(index).Index = index
        result.Item(index).SubCommandsCollection = _
            InitializeDFSUtilLinkData()

        index += 1
        ReDim Preserve result.Item(index)
        result.Item(index).DisplayName = "Target"
        result.Item(index).Description = "Display, create, or remove folder target or namespace server"
        result.Item(index).SyntaxPosition = globalNextSyntaxPosition_
        result.Item(index).Switch = "target"
        result.Item(index).Index = index
        result.Item(index).SubCommandsCollection = _
            InitializeDFSUtilTargetData()

        index += 1
        ReDim Preserve result.Item(index)
        result.Item(index).DisplayName = "Property "
        result.Item(index).Description = "Display or modify the properties of a folder target (link target) or namespace server (root target)"
        result.Item(index).SyntaxPosition = globalNextSyntaxPosition_
        result.Item(index).Switch = "property"
        result.Item(index).Index = index
        result.Item(index).SubCommandsCollection = _
            InitializeDFSUtilPropertyData()

        index += 1
        ReDim Preserve result.Item(index)
        result.Item(index).DisplayName = "Client"
        result.Item(index).Description = "Display or modify client information or registry keys"
        result.Item(index).SyntaxPosition = globalNextSyntaxPosition_
        result.Item(index).Switch = "client"
        result.Item(index).Index = index
        result.Item(index).SubCommandsCollection = _
            InitializeDFSUtilClientData()

        index += 1
        ReDim Preserve result.Item(index)
        result.Item(index).DisplayName = "Server"
        result.Item(index).Description = "Display or modify namespace configuration"
        result.Item(index).SyntaxPosition = globalNextSyntaxPosition_
        result.Item(index).Switch = "server"
        result.Item(index).Index = index
        result.Item(index).SubCommandsCollection = _
            InitializeDFSUtilServerData()

        index += 1
        ReDim Preserve result.Item(index)
        result.Item(index).DisplayName = "Diagnostics"
        result.Item(index).Description = "Perform diagnostics or view DFSDirs/DFSPath"
        result.Item(index).SyntaxPosition = globalNextSyntaxPosition_
        result.Item(index).Switch = "diag"
        result.Item(index).Index = index
        result.Item(index).SubCommandsCollection = _
            InitializeDFSUtilDiagnosticsData()

        index += 1
        ReDim Preserve result.Item(index)
        result.Item(index).DisplayName = "Domain"
        result.Item(index).Description = "Display all domain-based namespaces in a domain"
        result.Item(index).SyntaxPosition = globalNextSyntaxPosition_
        result.Item(index).Switch = "domain"
        result.Item(index).Index = index
        result.Item(index).SubCommandsCollection = _
            InitializeDFSUtilDomainData()

        index += 1
        ReDim Preserve result.Item(index)
        result.Item(index).DisplayName = "Cache"
        result.Item(index).Description = "Display or flush the client cache"
        result.Item(index).SyntaxPosition = globalNextSyntaxPosition_
        result.Item(index).Switch = "cache"
        result.Item(index).Index = index
        result.Item(index).SubCommandsCollection = _
            InitializeDFSUtilCacheData()

        index += 1
        ReDim Preserve result.Item(index)
        ' Help is the last item of every branch collection; it carries the /? switch, runs on
        ' double-click and has no child collection.
        result.Item(index).DisplayName = "Help"
        result.Item(index).SyntaxPosition = globalNextSyntaxPosition_
        result.Item(index).Switch = "/?"
        result.Item(index).ExecuteOnDBLClick = True
        result.Item(index).Index = index

        ' index now holds the last zero-based slot, so ten items in slots 0 to 9 give a Count of
        ' 10.
        result.Count = index + 1

        ' Restores the counter to its value at entry; leaving it raised would shift the
        ' SyntaxPosition of every collection the caller builds afterwards.
        globalNextSyntaxPosition_ -= 1
        Return result
    End Function

End Module
