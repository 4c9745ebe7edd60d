''' <summary>
''' Builds the command list for deleting IPv6 routing items, with three sibling entries: Filter,
''' Help and Persistent route. All three get the same syntax position. The Filter and Persistent
''' route entries take their child lists from InitializeNetshRoutingIPv6DeleteFilterData and
''' InitializeNetshRoutingIPv6DeletePersistentRouteData. Those builders read the shared
''' globalNextSyntaxPosition_ counter, so it is reset before each entry.
''' </summary>
Module Routing_IPv6_Delete

    Public Function InitializeNetshRoutingIPv6DeleteData() As MyCommandItemCollection
        Dim CommandCollection As New MyCommandItemCollection
        CommandCollection.ExtractDataOfSelectedItemOnly = True
        CommandCollection.CurrentlySelectedItemIndex = -1
        Dim ItemIndex As Integer = -1
        Dim SyntaxPos As Integer
        ' Advancing the shared counter once gives this level its own position; if the counter held
        ' 4, all three entries get 5.
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
        SyntaxPos = globalNextSyntaxPosition_

        ItemIndex = ItemIndex + 1
        ' The Filter builder advances the counter by one. Resetting it here and before each later
        ' entry makes every child builder start from this level's position instead of from a
        ' sibling's.
        globalNextSyntaxPosition_ = SyntaxPos
        ReDim Preserve CommandCollection.Item(ItemIndex)
        CommandCollection.Item(ItemIndex).DisplayName = "Filter"
        CommandCollection.Item(ItemIndex).FullName = "IPv6 packet filter"
        CommandCollection.Item(ItemIndex).SyntaxPosition = SyntaxPos
        CommandCollection.Item(ItemIndex).Switch = "filter"
        CommandCollection.Item(ItemIndex).Index = ItemIndex
        CommandCollection.Item(ItemIndex).SubCommandsCollection = InitializeNetshRoutingIPv6DeleteFilterData()

        ItemIndex = ItemIndex + 1
        globalNextSyntaxPosition_ = SyntaxPos
        ReDim Preserve CommandCollection.Item(ItemIndex)
        CommandCollection.Item(ItemIndex).DisplayName = "Help"
        CommandCollection.Item(ItemIndex).SyntaxPosition = SyntaxPos
        CommandCollection.Item(ItemIndex).Switch = "?"
        CommandCollection.Item(ItemIndex).Index = ItemIndex
        CommandCollection.Item(ItemIndex).ExecuteOnDBLClick = True

        ItemIndex = ItemIndex + 1
        globalNextSyntaxPosition_ = SyntaxPos
        ReDim Preserve CommandCollection.Item(ItemIndex)
        CommandCollection.Item(ItemIndex).DisplayName = "Persistent route"
        CommandCollection.Item(ItemIndex).FullName = "persistent static route"
        CommandCollection.Item(ItemIndex).SyntaxPosition = SyntaxPos
        CommandCollection.Item(ItemIndex).Switch = "persistentroute"
        CommandCollection.Item(ItemIndex).Index = ItemIndex
        CommandCollection.Item(ItemIndex).SubCommandsCollection = InitializeNetshRoutingIPv6DeletePersistentRouteData()

        ' Count is the last index plus one: three entries leave ItemIndex at 2, so Count is 3.
        CommandCollection.Count = ItemIndex + 1
        Return CommandCollection

    End Function

End Module
