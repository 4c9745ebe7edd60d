''' <summary>
''' Supplies the fields of the dfsutil Map sub command in order: the required DFS path, the required
''' server path, an optional auto-quoted Comment box and a "/restore" checkbox. It follows the same
''' build pattern as the Add collection and differs only by the Comment item. Because of that item,
''' the checkbox sits one syntax position later than in Add. Positions start one above
''' globalNextSyntaxPosition_ as raised by InitializeDFSCmdData.
''' </summary>
Module DFSCmd_Map
#Region "Function: InitializeDFSCmdMapData"
    ''// collection of DFS SubCommand "Map" items ///
    Public Function InitializeDFSCmdMapData() As MyCommandItemCollection
        Dim DFSCmdMapData As New MyCommandItemCollection, DFSCmdMapItem As MyCommandItem = Nothing

        With DFSCmdMapData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim mvIndex As Integer = -1
            ' With the counter at 2, the four items take positions 3 to 6 and Count ends at 4.
            Dim syntaxPosition As Integer = globalNextSyntaxPosition_

            ''// DFS Name ///
            DFSCmdMapItem = InitializeMyCommandItem()
            ' Index and position advance together, so each item's position equals base + Index +
            ' 1.
            mvIndex += 1 : syntaxPosition += 1
            With DFSCmdMapItem
                .Index = mvIndex
                .DisplayName = "\\DFS Name\DFS Share Name\Path"
                .IsRequired = True
                .BrowseDialogType = BrowseDialogTypeStruct.Folder
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = syntaxPosition
            End With
            ' Grow by one slot, keeping earlier items, before storing the new item in it.
            ReDim Preserve DFSCmdMapData.Item(mvIndex)
            DFSCmdMapData.Item(mvIndex) = DFSCmdMapItem

            ''// destination server name ///
            DFSCmdMapItem = InitializeMyCommandItem()
            mvIndex += 1 : syntaxPosition += 1
            With DFSCmdMapItem
                .Index = mvIndex
                .DisplayName = "\\Server Name\Share Name\Path"
                .BrowseDialogType = BrowseDialogTypeStruct.Folder
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = syntaxPosition
            End With
            ReDim Preserve DFSCmdMapData.Item(mvIndex)
            DFSCmdMapData.Item(mvIndex) = DFSCmdMapItem

            ''// comment ///
            DFSCmdMapItem = InitializeMyCommandItem()
            mvIndex += 1 : syntaxPosition += 1
            With DFSCmdMapItem
                .Index = mvIndex
                ' The Comment box is the only item here with neither IsRequired nor a browse
                ' dialog, so it is a plain optional text box.
                .DisplayName = "Comment"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = syntaxPosition
            End With
            ReDim Preserve DFSCmdMapData.Item(mvIndex)
            DFSCmdMapData.Item(mvIndex) = DFSCmdMapItem

            ''// do not check destination server ///
            DFSCmdMapItem = InitializeMyCommandItem()
            mvIndex += 1 : syntaxPosition += 1
            With DFSCmdMapItem
                .Index = mvIndex
                .DisplayName = "Do not Check Destination Server"
                ' The same "/restore" switch as in the Add collection, but here it lands at base +
                ' 4, after the comment.
                .Switch = "/restore"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = syntaxPosition
            End With
            ReDim Preserve DFSCmdMapData.Item(mvIndex)
            DFSCmdMapData.Item(mvIndex) = DFSCmdMapItem

            ''// out //
            .Count = mvIndex + 1
        End With

        ' Count here is 4, mvIndex having reached 3.
        Return DFSCmdMapData
    End Function
#End Region
End Module
