''' <summary>
''' Builds the Net Time menu level with two entries, Synchronize and NTP. Each entry's
''' SubCommandsCollection holds a further collection returned by its own initializer, so one call
''' builds the whole subtree eagerly. It sets ExtractDataOfSelectedItemOnly to True, unlike the leaf
''' collections, and leaves IsEndOfBranch unset.
''' </summary>
Module Net_Time

    Function InitializeNetTimeData() As MyCommandItemCollection

        With InitializeNetTimeData
            ReDim .Item(1)
            .Count = 2
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Net Time"
            .Item(0).DisplayName = "Synchronize"
            .Item(0).Description = "Synchronize the computer's clock with that of another computer or domain"
            .Item(0).SyntaxPosition = 4
            .Item(0).Index = 0
            .Item(0).ExecuteOnDBLClick = True
            .Item(0).SubCommandsCollection = InitializeNetTimeSynchronizeData()

            .Item(1).DisplayName = "NTP"
            .Item(1).FullName = "Network time protocol "
            .Item(1).SyntaxPosition = 4
            .Item(1).Index = 1
            .Item(1).ExecuteOnDBLClick = True
            .Item(1).SubCommandsCollection = InitializeNetTimeNTPData()

        End With

    End Function

End Module
