''' <summary>
''' Builds the top-level Net Print menu. It has two entries, Job and Queue, and only the selected
''' entry's data is extracted. Each entry's sub-collection comes from its own initializer, so every
''' call rebuilds both branches.
''' </summary>
Module Net_Print
    Public Function InitializeNetPrintData() As MyCommandItemCollection
        InitializeNetPrintData = Nothing
        With InitializeNetPrintData
            ' The bound 1 gives elements 0 and 1, which matches the Count of 2 set on the next
            ' line; the two must agree.
            .Item = New MyCommandItem(1) {}

            .Count = 2
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Net Print"

            .Item(0).DisplayName = "Job"
            .Item(0).SyntaxPosition = 4
            .Item(0).Index = 0
            .Item(0).SubCommandsCollection = InitializeNetPrintJobData()

            .Item(1).DisplayName = "Queue"
            .Item(1).SyntaxPosition = 4
            .Item(1).Index = 1
            .Item(1).SubCommandsCollection = InitializeNetPrintQueueData()

        End With

    End Function
End Module
