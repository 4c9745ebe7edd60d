''' <summary>
''' Builds the single branch item, Recall, at syntax position 3 under the RSS File level; it
''' executes on double-click and carries the File Recall leaf list, so Count ends at 1.
''' </summary>
Module RSS_File
    Public Function InitializeRSSFileData() As MyCommandItemCollection
        InitializeRSSFileData.ExtractDataOfSelectedItemOnly = True
        InitializeRSSFileData.CurrentlySelectedItemIndex = -1
        Dim BranchSyntaxPos As Integer = 3
        '~~
        Dim i As Integer = -1
        '~~~~~~~~~~~~~~~~~~~~
        '  Start of Sub Cmds
        '~~~~~~~~~~~~~~~~~~~~
        i += 1
        ReDim Preserve InitializeRSSFileData.Item(i)
        With InitializeRSSFileData.Item(i)
            .DisplayName = "Recall"
            .SyntaxPosition = BranchSyntaxPos
            .Switch = "recall"
            .Index = i
            .ExecuteOnDBLClick = True
            .SubCommandsCollection = InitializeRSSFileRecallData()
        End With
        '~~~~~~~~~~~~~~~~~~~~
        '  End of Sub Cmds
        '~~~~~~~~~~~~~~~~~~~~
        InitializeRSSFileData.Count = i + 1

    End Function
End Module
