''' <summary>
''' Builds the choice level for the Target Failback property: View State, Enable and Disable, plus
''' help. Each of the three non-help alternatives gets its argument level from
''' InitializeDFSUtilPropertyInSiteViewData, called once per alternative while the global syntax
''' position is raised by one. All four alternatives share that raised position, and the global is
''' lowered again before returning.
''' </summary>
Module Initialize_DFSUtil_Property_Target_Failback_Data
    Public Function InitializeDFSUtilPropertyTargetFailbackData() As MyCommandItemCollection
        Dim MyCommadItemCollection As New MyCommandItemCollection
        With MyCommadItemCollection
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1

            Dim Index As Int32 = -1
            ' Must come before the three child calls so their items number after this choice; 5
            ' becomes 6 here.
            globalNextSyntaxPosition_ += 1

            Index += 1
            ReDim Preserve .Item(Index)
            .Item(Index).DisplayName = "View State"
            .Item(Index).Description = "Display whether the Target Failback property is enabled"
            .Item(Index).SyntaxPosition = globalNextSyntaxPosition_
            ' Empty switch: choosing View State adds no keyword, while the next two add enable or
            ' disable.
            .Item(Index).Switch = ""
            .Item(Index).Index = Index
            .Item(Index).SubCommandsCollection = InitializeDFSUtilPropertyInSiteViewData()

            Index += 1
            ReDim Preserve .Item(Index)
            .Item(Index).DisplayName = "Enable"
            .Item(Index).Description = "Enable the Target Failback property of a namespace or folder"
            .Item(Index).SyntaxPosition = globalNextSyntaxPosition_
            .Item(Index).Switch = "enable"
            .Item(Index).Index = Index
            .Item(Index).SubCommandsCollection = InitializeDFSUtilPropertyInSiteViewData()

            Index += 1
            ReDim Preserve .Item(Index)
            .Item(Index).DisplayName = "Disable"
            .Item(Index).Description = "Disable the Target Failback property of a namespace or folder"
            .Item(Index).SyntaxPosition = globalNextSyntaxPosition_
            .Item(Index).Switch = "disable"
            .Item(Index).Index = Index
            .Item(Index).SubCommandsCollection = InitializeDFSUtilPropertyInSiteViewData()

            Index += 1
            ReDim Preserve .Item(Index)
            .Item(Index).DisplayName = "Help"
            .Item(Index).SyntaxPosition = globalNextSyntaxPosition_
            .Item(Index).Switch = "/?"
            .Item(Index).ExecuteOnDBLClick = True
            .Item(Index).Index = Index

            ' Restores the entry value so the caller's numbering is unaffected.
            globalNextSyntaxPosition_ -= 1

            .Count = Index + 1
        End With

        Return MyCommadItemCollection

    End Function
End Module
