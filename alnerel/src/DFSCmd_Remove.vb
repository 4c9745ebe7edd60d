''' <summary>
''' Supplies the two required fields of the dfsutil Remove sub command: the DFS path and the server
''' path. Each is an auto-quoted text box with a folder browser. Unlike the Add collection it has no
''' "/restore" checkbox, so Count ends at 2 and both fields are required. Positions run from one
''' above globalNextSyntaxPosition_.
''' </summary>
Module DFSCmd_Remove
#Region "Function: InitializeDFSCmdRemoveData"
    ''// Collection of DFS SubCommand "Remove"///
    Public Function InitializeDFSCmdRemoveData() As MyCommandItemCollection
        Dim DFSCmdRemoveData As New MyCommandItemCollection, DFSCmdRemoveItem As MyCommandItem = Nothing

        With DFSCmdRemoveData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim mvIndex As Integer = -1
            ' With the counter at 2, the DFS path takes 3 and the server path 4.
            Dim syntaxPosition As Integer = globalNextSyntaxPosition_

            ''// DFS Name ///
            DFSCmdRemoveItem = InitializeMyCommandItem()
            mvIndex += 1 : syntaxPosition += 1
            With DFSCmdRemoveItem
                .Index = mvIndex
                .DisplayName = "\\DFS Name\DFS Share Name\Path"
                .IsRequired = True
                .BrowseDialogType = BrowseDialogTypeStruct.Folder
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = syntaxPosition
            End With
            ' Grow by one slot, keeping earlier items, before the store on the next line.
            ReDim Preserve DFSCmdRemoveData.Item(mvIndex)
            DFSCmdRemoveData.Item(mvIndex) = DFSCmdRemoveItem

            ''// destination server name ///
            DFSCmdRemoveItem = InitializeMyCommandItem()
            mvIndex += 1 : syntaxPosition += 1
            With DFSCmdRemoveItem
                .Index = mvIndex
                .DisplayName = "\\Server Name\Share Name\Path"
                .BrowseDialogType = BrowseDialogTypeStruct.Folder
                .InputControlType = InputControlTypeEnum.TextBox
                ' Required like the DFS path above it, so no item in this collection is optional.
                .IsRequired = True
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = syntaxPosition
            End With
            ReDim Preserve DFSCmdRemoveData.Item(mvIndex)
            DFSCmdRemoveData.Item(mvIndex) = DFSCmdRemoveItem

            ''// out //
            .Count = mvIndex + 1
        End With

        ' Count is 2, mvIndex having reached 1.
        Return DFSCmdRemoveData
    End Function
#End Region
End Module
