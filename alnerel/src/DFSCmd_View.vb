''' <summary>
''' Supplies the fields of the dfsutil View sub command. First comes a required DFS name-and-share
''' path, followed by four checkboxes: "/partial", "/full", "/batch" and "/batchrestore". All four
''' checkboxes are flagged ExclusiveToAll. The path is flagged ExemptFromExclusiveToAll, which marks
''' it as outside whatever rule that flag brings into play. Positions count up from one above
''' globalNextSyntaxPosition_ across the five items.
''' </summary>
Module DFSCmd_View
#Region "Function: InitializeDFSCmdViewData"
    ''// collection of DFS SubCommand "View" items ///
    Public Function InitializeDFSCmdViewData() As MyCommandItemCollection
        Dim DFSCmdViewData As New MyCommandItemCollection, DFSCmdViewItem As MyCommandItem = Nothing

        With DFSCmdViewData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim mvIndex As Integer = -1
            ' With the counter at 2, the path gets 3 and the four checkboxes get 4 to 7.
            Dim syntaxPosition As Integer = globalNextSyntaxPosition_

            ''// DFS Name ///
            DFSCmdViewItem = InitializeMyCommandItem()
            mvIndex += 1 : syntaxPosition += 1
            With DFSCmdViewItem
                .Index = mvIndex
                ' The label stops at the share name, while the Add, Map, Remove and Unmap
                ' collections ask for a further Path segment.
                .DisplayName = "\\DFS Name\DFS Share Name"
                .IsRequired = True
                .BrowseDialogType = BrowseDialogTypeStruct.Folder
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                ' Set only on this item; without it the path would have no exemption from the
                ' ExclusiveToAll flag that each checkbox below sets.
                .ExemptFromExclusiveToAll = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = syntaxPosition
            End With
            ReDim Preserve DFSCmdViewData.Item(mvIndex)
            DFSCmdViewData.Item(mvIndex) = DFSCmdViewItem

            ''// display partial ///
            DFSCmdViewItem = InitializeMyCommandItem()
            mvIndex += 1 : syntaxPosition += 1
            With DFSCmdViewItem
                .Index = mvIndex
                .DisplayName = "Display Comments (partial)"
                .Switch = "/partial"
                .InputControlType = InputControlTypeEnum.CheckBox
                ' First of the four items flagged ExclusiveToAll; "/full", "/batch" and
                ' "/batchrestore" below set it too.
                .ExclusiveToAll = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = syntaxPosition
            End With
            ReDim Preserve DFSCmdViewData.Item(mvIndex)
            DFSCmdViewData.Item(mvIndex) = DFSCmdViewItem

            ''// display full ///
            DFSCmdViewItem = InitializeMyCommandItem()
            mvIndex += 1 : syntaxPosition += 1
            With DFSCmdViewItem
                .Index = mvIndex
                .DisplayName = "Display All Servers (full)"
                .Switch = "/full"
                .InputControlType = InputControlTypeEnum.CheckBox
                .ExclusiveToAll = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = syntaxPosition
            End With
            ReDim Preserve DFSCmdViewData.Item(mvIndex)
            DFSCmdViewData.Item(mvIndex) = DFSCmdViewItem

            ''// batch output ///
            DFSCmdViewItem = InitializeMyCommandItem()
            mvIndex += 1 : syntaxPosition += 1
            With DFSCmdViewItem
                .Index = mvIndex
                .DisplayName = "Batch File Output"
                .Switch = "/batch"
                .InputControlType = InputControlTypeEnum.CheckBox
                .ExclusiveToAll = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = syntaxPosition
            End With
            ReDim Preserve DFSCmdViewData.Item(mvIndex)
            DFSCmdViewData.Item(mvIndex) = DFSCmdViewItem

            ''// restore batch file output ///
            DFSCmdViewItem = InitializeMyCommandItem()
            mvIndex += 1 : syntaxPosition += 1
            With DFSCmdViewItem
                .Index = mvIndex
                .DisplayName = "Batch Restore File Output"
                ' The last item, at base + 5.
                .Switch = "/batchrestore"
                .InputControlType = InputControlTypeEnum.CheckBox
                .ExclusiveToAll = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = syntaxPosition
            End With
            ReDim Preserve DFSCmdViewData.Item(mvIndex)
            DFSCmdViewData.Item(mvIndex) = DFSCmdViewItem

            ''// out //
            .Count = mvIndex + 1
        End With

        ' Count is 5, mvIndex having reached 4.
        Return DFSCmdViewData
    End Function
#End Region
End Module
