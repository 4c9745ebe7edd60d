''' <summary>
''' Builds the choice level for a DFS TTL: Display with no switch and Set with the set switch each
''' lead to their own argument level, plus help. The global syntax position is raised by one for the
''' duration and shared by all three alternatives. It is lowered again before returning.
''' </summary>
Module Initialize_DFSUtil_Property_TTL_Data
    Public Function InitializeDFSUtilPropertyTTLData() As MyCommandItemCollection

        Dim MyCommadItemCollection As New MyCommandItemCollection
        With MyCommadItemCollection
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1

            Dim Index As Int32 = -1
            ' Raised before InitializeDFSUtilPropertyTTLDisplayData and
            ' InitializeDFSUtilPropertyTTLSetData run, so 5 becomes 6 and their DFS Path takes 7.
            globalNextSyntaxPosition_ += 1

            Index += 1
            ReDim Preserve .Item(Index)
            .Item(Index).DisplayName = "Display"
            .Item(Index).Description = ""
            .Item(Index).SyntaxPosition = globalNextSyntaxPosition_
            .Item(Index).Switch = ""
            .Item(Index).Index = Index
            .Item(Index).SubCommandsCollection = InitializeDFSUtilPropertyTTLDisplayData()

            Index += 1
            ReDim Preserve .Item(Index)
            .Item(Index).DisplayName = "Set"
            .Item(Index).Description = ""
            .Item(Index).SyntaxPosition = globalNextSyntaxPosition_
            .Item(Index).Switch = "set"
            .Item(Index).Index = Index
            .Item(Index).SubCommandsCollection = InitializeDFSUtilPropertyTTLSetData()

            Index += 1
            ReDim Preserve .Item(Index)
            .Item(Index).DisplayName = "Help"
            .Item(Index).SyntaxPosition = globalNextSyntaxPosition_
            .Item(Index).Switch = "/?"
            .Item(Index).ExecuteOnDBLClick = True
            .Item(Index).Index = Index

            ' Undoes the raise so the caller keeps its own position.
            globalNextSyntaxPosition_ -= 1

            .Count = Index + 1
        End With

        Return MyCommadItemCollection

    End Function

End Module
