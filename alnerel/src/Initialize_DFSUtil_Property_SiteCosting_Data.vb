''' <summary>
''' Builds the choice level for site costing: View State, Enable and Disable each lead to their own
''' argument collection, plus a help switch. The global syntax position is raised by one on entry,
''' and every alternative shares that position. The child builders are called while it is raised, so
''' their arguments number after it. It is lowered again before returning, so the caller sees its
''' original value.
''' </summary>
Module Initialize_DFSUtil_Property_SiteCosting_Data
    Public Function InitializeDFSUtilPropertySiteCostingData() As MyCommandItemCollection
        Dim MyCommadItemCollection As New MyCommandItemCollection
        With MyCommadItemCollection
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1

            Dim Index As Int32 = -1
            ' This must happen before the child builders below run, because they read this raised
            ' value as their starting point: 5 becomes 6 here, and their DFS Path gets 7.
            globalNextSyntaxPosition_ += 1

            Index += 1
            ReDim Preserve .Item(Index)
            .Item(Index).DisplayName = "View State"
            .Item(Index).Description = "Display whether site costing is enabled"
            .Item(Index).SyntaxPosition = globalNextSyntaxPosition_
            ' An empty switch means picking View State adds no keyword, unlike enable and disable.
            .Item(Index).Switch = ""
            .Item(Index).Index = Index
            .Item(Index).SubCommandsCollection = InitializeDFSUtilPropertySiteCostingViewData()

            Index += 1
            ReDim Preserve .Item(Index)
            .Item(Index).DisplayName = "Enable"
            .Item(Index).Description = "Enable Sitecosting on a namespace"
            .Item(Index).SyntaxPosition = globalNextSyntaxPosition_
            .Item(Index).Switch = "enable"
            .Item(Index).Index = Index
            .Item(Index).SubCommandsCollection = InitializeDFSUtilPropertySiteCostingEnableData()

            Index += 1
            ReDim Preserve .Item(Index)
            .Item(Index).DisplayName = "Disable"
            .Item(Index).Description = "Disable Sitecosting on a namespace"
            .Item(Index).SyntaxPosition = globalNextSyntaxPosition_
            .Item(Index).Switch = "disable"
            .Item(Index).Index = Index
            .Item(Index).SubCommandsCollection = InitializeDFSUtilPropertySiteCostingDisableData()

            Index += 1
            ReDim Preserve .Item(Index)
            .Item(Index).DisplayName = "Help"
            .Item(Index).SyntaxPosition = globalNextSyntaxPosition_
            .Item(Index).Switch = "/?"
            .Item(Index).ExecuteOnDBLClick = True
            .Item(Index).Index = Index

            ' Restores the value seen on entry; without this the caller would continue from a
            ' position one higher than it set.
            globalNextSyntaxPosition_ -= 1

            .Count = Index + 1
        End With

        Return MyCommadItemCollection

    End Function
End Module
