''' <summary>
''' Builds the choice level for a DFS state: Display, Online and Offline, each followed by the same
''' kind of argument level, plus help. It raises the global syntax position by one and gives all
''' four alternatives that one position. It builds the argument levels while the position is raised
''' and lowers it again before returning.
''' </summary>
Module Initialize_DFSUtil_Property_State_Data

    Public Function InitializeDFSUtilPropertyStateData() As MyCommandItemCollection

        Dim MyCommadItemCollection As New MyCommandItemCollection
        With MyCommadItemCollection
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1

            Dim Index As Int32 = -1
            ' Raised before the argument levels are built so their items number after this choice;
            ' 5 becomes 6, and the namespace path below gets 7.
            globalNextSyntaxPosition_ += 1

            Index += 1
            ReDim Preserve .Item(Index)
            .Item(Index).DisplayName = "Display"
            .Item(Index).Description = ""
            .Item(Index).SyntaxPosition = globalNextSyntaxPosition_
            .Item(Index).Switch = ""
            .Item(Index).Index = Index
            ' Each call builds a new collection, so Display, Online and Offline get separate
            ' argument lists with the same layout.
            .Item(Index).SubCommandsCollection = InitializeDFSUtilPropertyStateDisplayData()

            Index += 1
            ReDim Preserve .Item(Index)
            .Item(Index).DisplayName = "Online"
            .Item(Index).Description = ""
            .Item(Index).SyntaxPosition = globalNextSyntaxPosition_
            .Item(Index).Switch = "online"
            .Item(Index).Index = Index
            .Item(Index).SubCommandsCollection = InitializeDFSUtilPropertyStateDisplayData()

            Index += 1
            ReDim Preserve .Item(Index)
            .Item(Index).DisplayName = "Offline"
            .Item(Index).Description = ""
            .Item(Index).SyntaxPosition = globalNextSyntaxPosition_
            .Item(Index).Switch = "offline"
            .Item(Index).Index = Index
            .Item(Index).SubCommandsCollection = InitializeDFSUtilPropertyStateDisplayData()

            Index += 1
            ReDim Preserve .Item(Index)
            .Item(Index).DisplayName = "Help"
            .Item(Index).SyntaxPosition = globalNextSyntaxPosition_
            .Item(Index).Switch = "/?"
            .Item(Index).ExecuteOnDBLClick = True
            .Item(Index).Index = Index

            ' Returns the global to its entry value for the caller.
            globalNextSyntaxPosition_ -= 1

            .Count = Index + 1
        End With

        Return MyCommadItemCollection

    End Function
End Module
