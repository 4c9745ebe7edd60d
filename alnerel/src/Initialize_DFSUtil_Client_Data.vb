''' <summary>
''' Builds the client branch: Registry, Site Information and Property entries, each filled by its
''' own child initializer, plus a final Help item. The shared globalNextSyntaxPosition_ is raised on
''' entry and lowered before return. All four items therefore carry the same position, and
''' everything the three children build sits at least one level deeper.
''' </summary>
Module Initialize_DFSUtil_Client_Data
    Function InitializeDFSUtilClientData() As MyCommandItemCollection
        Dim result As New MyCommandItemCollection

        result.ExtractDataOfSelectedItemOnly = True
        result.CurrentlySelectedItemIndex = -1

        Dim index As Integer = -1

        ' Entered from the top-level Client item with the counter already raised once; if it is 1
        ' on entry, these items get 2.
        globalNextSyntaxPosition_ += 1

        index += 1
        ReDim Preserve result.Item(index)
        result.Item(index).DisplayName = "Registry"
        result.Item(index).Description = "Set/Reset/View registry keys"
        result.Item(index).SyntaxPosition = globalNextSyntaxPosition_
        result.Item(index).Switch = "registry"
        result.Item(index).Index = index
        result.Item(index).SubCommandsCollection = _
            InitializeDFSUtilClientRegistryData()

        index += 1
        ReDim Preserve result.Item(index)
        result.Item(index).DisplayName = "Site Information"
        result.Item(index).Description = "View the Site information"
        result.Item(index).SyntaxPosition = globalNextSyntaxPosition_
        result.Item(index).Switch = "siteinfo"
        result.Item(index).Index = index
        result.Item(index).SubCommandsCollection = _
            InitializeDFSUtilClientSiteInfoData()

        index += 1
        ReDim Preserve result.Item(index)
        result.Item(index).DisplayName = "Property"
        result.Item(index).Description = "Display or modify local machine's cache information"
        result.Item(index).SyntaxPosition = globalNextSyntaxPosition_
        result.Item(index).Switch = "property"
        result.Item(index).Index = index
        ' The Property child initializer raises and restores the counter in its turn, so the Help
        ' item added next still gets this collection's position.
        result.Item(index).SubCommandsCollection = _
            InitializeDFSUtilClientPropertyData()

        index += 1
        ReDim Preserve result.Item(index)
        result.Item(index).DisplayName = "Help"
        result.Item(index).SyntaxPosition = globalNextSyntaxPosition_
        result.Item(index).Switch = "/?"
        result.Item(index).ExecuteOnDBLClick = True
        result.Item(index).Index = index

        result.Count = index + 1

        globalNextSyntaxPosition_ -= 1
        Return result
    End Function

End Module
