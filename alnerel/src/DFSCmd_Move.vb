''' <summary>
''' Supplies the fields of the dfsutil Move sub command. First come two required, auto-quoted DFS
''' paths with a folder browser, labelled Path1 and Path2, followed by a "/force" checkbox. Items
''' are numbered in build order from one above globalNextSyntaxPosition_, so the Path1 item always
''' comes before Path2 in the syntax.
''' </summary>
Module DFSCmd_Move
#Region "Function: InitializeDFSCmdMoveData"
    ''// collection of DFS SubCommand "Move" items ///
    Public Function InitializeDFSCmdMoveData() As MyCommandItemCollection
        Dim DFSCmdMoveData As New MyCommandItemCollection, DFSCmdMoveItem As MyCommandItem = Nothing

        With DFSCmdMoveData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim mvIndex As Integer = -1
            ' With the counter at 2, Path1 gets 3, Path2 gets 4 and "/force" gets 5.
            Dim syntaxPosition As Integer = globalNextSyntaxPosition_

            ''// path1 ///
            DFSCmdMoveItem = InitializeMyCommandItem()
            mvIndex += 1 : syntaxPosition += 1
            With DFSCmdMoveItem
                .Index = mvIndex
                ' Both path items are built the same way apart from their label, so their order is
                ' all that tells them apart in the resulting syntax.
                .DisplayName = "\\DFS Name\DFS Share Name\Path1"
                .IsRequired = True
                .BrowseDialogType = BrowseDialogTypeStruct.Folder
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = syntaxPosition
            End With
            ReDim Preserve DFSCmdMoveData.Item(mvIndex)
            DFSCmdMoveData.Item(mvIndex) = DFSCmdMoveItem

            ''// path2 ///
            DFSCmdMoveItem = InitializeMyCommandItem()
            mvIndex += 1 : syntaxPosition += 1
            With DFSCmdMoveItem
                .Index = mvIndex
                ' Built after Path1, so its syntax position is always one higher.
                .DisplayName = "\\DFS Name\DFS Share Name\Path2"
                .IsRequired = True
                .BrowseDialogType = BrowseDialogTypeStruct.Folder
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = syntaxPosition
            End With
            ReDim Preserve DFSCmdMoveData.Item(mvIndex)
            DFSCmdMoveData.Item(mvIndex) = DFSCmdMoveItem

            ''// replace all links if necessary ///
            DFSCmdMoveItem = InitializeMyCommandItem()
            mvIndex += 1 : syntaxPosition += 1
            With DFSCmdMoveItem
                .Index = mvIndex
                .DisplayName = "Replace Existing Links If Necessary"
                ' Optional: it has no IsRequired flag, unlike the two paths, and as a checkbox it
                ' takes no typed value.
                .Switch = "/force"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = syntaxPosition
            End With
            ReDim Preserve DFSCmdMoveData.Item(mvIndex)
            DFSCmdMoveData.Item(mvIndex) = DFSCmdMoveItem

            ''// out //
            .Count = mvIndex + 1
        End With

        ' Count is 3, mvIndex having reached 2.
        Return DFSCmdMoveData
    End Function
#End Region
End Module
