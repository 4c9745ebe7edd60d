''' <summary>
''' Supplies the fields of the dfsutil Add sub command in order. First come two required,
''' auto-quoted path boxes with a folder browser, the DFS path and then the server path, followed by
''' a "/restore" checkbox. The collection is a leaf, and its syntax positions follow on from
''' globalNextSyntaxPosition_, which InitializeDFSCmdData raises before calling here.
''' </summary>
Module DFSCmd_Add
#Region "Function: InitializeDFSCmdAddData"
    ''// collection of DFS SubCommand "Add" items ///
    Public Function InitializeDFSCmdAddData() As MyCommandItemCollection
        Dim DFSCmdAddData As New MyCommandItemCollection, DFSCmdAddItem As MyCommandItem = Nothing

        With DFSCmdAddData
            ' False here, unlike the top-level collection, so extraction is not limited to a
            ' selected item.
            .ExtractDataOfSelectedItemOnly = False
            ' Marks a leaf: none of the items below gets a SubCommandsCollection.
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim mvIndex As Integer = -1
            ' The base comes from the shared counter, not a fixed number; each item adds one
            ' before taking it, so with the counter at 2 the three items get 3, 4 and 5.
            Dim syntaxPosition As Integer = globalNextSyntaxPosition_

            ''// DFS Name ///
            DFSCmdAddItem = InitializeMyCommandItem()
            mvIndex += 1 : syntaxPosition += 1
            With DFSCmdAddItem
                .Index = mvIndex
                .DisplayName = "\\DFS Name\DFS Share Name\Path"
                .IsRequired = True
                .BrowseDialogType = BrowseDialogTypeStruct.Folder
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = syntaxPosition
            End With
            ' The slot must exist before the assignment on the next line, and Preserve keeps the
            ' items stored earlier.
            ReDim Preserve DFSCmdAddData.Item(mvIndex)
            DFSCmdAddData.Item(mvIndex) = DFSCmdAddItem

            ''// destination server name ///
            DFSCmdAddItem = InitializeMyCommandItem()
            mvIndex += 1 : syntaxPosition += 1
            With DFSCmdAddItem
                .Index = mvIndex
                .DisplayName = "\\Server Name\Share Name\Path"
                .BrowseDialogType = BrowseDialogTypeStruct.Folder
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = syntaxPosition
            End With
            ReDim Preserve DFSCmdAddData.Item(mvIndex)
            DFSCmdAddData.Item(mvIndex) = DFSCmdAddItem

            ''// do not check destination server ///
            DFSCmdAddItem = InitializeMyCommandItem()
            mvIndex += 1 : syntaxPosition += 1
            With DFSCmdAddItem
                .Index = mvIndex
                .DisplayName = "Do not Check Destination Server"
                ' The only switch in this collection; as a checkbox it takes no typed value,
                ' unlike the two path boxes before it.
                .Switch = "/restore"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = syntaxPosition
            End With
            ReDim Preserve DFSCmdAddData.Item(mvIndex)
            DFSCmdAddData.Item(mvIndex) = DFSCmdAddItem

            ''// out //
            .Count = mvIndex + 1
        End With

        ' Count was set to 3 just before, mvIndex having reached 2.
        Return DFSCmdAddData
    End Function
#End Region
End Module
