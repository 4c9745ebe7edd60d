''' <summary>
''' Supplies the single field of the dfsutil Unmap sub command: a required, auto-quoted DFS path
''' with a folder browser, in a leaf collection whose Count is 1.
''' </summary>
Module DFSCmd_Unmap
#Region "Function: InitializeDFSCmdUnmapData"
    ''// collection of DFS SubCommand "Unmap" items ///
    Public Function InitializeDFSCmdUnmapData() As MyCommandItemCollection
        Dim DFSCmdUnmapData As New MyCommandItemCollection, DFSCmdUnmapItem As MyCommandItem = Nothing

        With DFSCmdUnmapData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim mvIndex As Integer = -1
            ' The lone item sits at base + 1, e.g. 3 when InitializeDFSCmdData has raised the
            ' counter to 2.
            Dim syntaxPosition As Integer = globalNextSyntaxPosition_

            ''// DFS Name ///
            DFSCmdUnmapItem = InitializeMyCommandItem()
            mvIndex += 1 : syntaxPosition += 1
            With DFSCmdUnmapItem
                .Index = mvIndex
                .DisplayName = "\\DFS Name\DFS Share Name\Path"
                .IsRequired = True
                .BrowseDialogType = BrowseDialogTypeStruct.Folder
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = syntaxPosition
            End With
            ' mvIndex is 0 here, so the array ends with exactly one slot and Count becomes 1.
            ReDim Preserve DFSCmdUnmapData.Item(mvIndex)
            DFSCmdUnmapData.Item(mvIndex) = DFSCmdUnmapItem

            ''// out //
            .Count = mvIndex + 1
        End With

        Return DFSCmdUnmapData
    End Function
#End Region
End Module
