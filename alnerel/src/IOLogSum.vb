''' <summary>
''' Builds a three-row collection for a log-summary command: a sort choice, a required data file
''' picked through a file-open browser, and a /? help row. Rows are added with ReDim Preserve, and
''' each Index matches its array slot. SyntaxPositions continue from globalNextSyntaxPosition_.
''' Count is set from the final index once the help row is stored.
''' </summary>
Module IOLogSum

#Region "Public Declarations"

#Region "Structures"

#End Region

#Region "User settings"

    Public Function InitializeIOLogSumData() As MyCommandItemCollection

        Dim ioLogSumData As New MyCommandItemCollection

        With ioLogSumData

            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

        End With

        Dim iologsumItem As New MyCommandItem
        Dim itemIndex As Integer = -1
        ' Positions start after globalNextSyntaxPosition_, so Sort Order is globalNextSyntaxPosition_ + 1
        ' and comes before the data file in the command.
        Dim itemSyntaxPositioN_ As Integer = globalNextSyntaxPosition_

        'Sort Order
        iologsumItem = InitializeMyCommandItem()
        itemIndex += 1
        itemSyntaxPositioN_ += 1
        iologsumItem.Index = itemIndex
        iologsumItem.DisplayName = "Sort Order"
        ' "-sort=" ends in an equals sign and ConcatenateTextValueToPrevText is set, so the chosen
        ' entry's switch, such as seqnum, is flagged to join it directly.
        iologsumItem.Switch = "-sort="
        iologsumItem.InputControlType = InputControlTypeEnum.ComboBox
        ' ReDim of Item(7) creates eight slots, 0 to 7, which Count = 8 and the eight entries
        ' below must match. Adding a sort key means raising both numbers.
        ReDim iologsumItem.ComboBoxItems.Item(7)
        iologsumItem.ComboBoxItems.Count = 8
        iologsumItem.ComboBoxItems.Item(0).DisplayName = "Connection"
        iologsumItem.ComboBoxItems.Item(0).Switch = "cxtion"
        iologsumItem.ComboBoxItems.Item(1).DisplayName = "Event time"
        iologsumItem.ComboBoxItems.Item(1).Switch = "eventtime"
        iologsumItem.ComboBoxItems.Item(2).DisplayName = "File GUID"
        iologsumItem.ComboBoxItems.Item(2).Switch = "fileguid"
        iologsumItem.ComboBoxItems.Item(3).DisplayName = "File name"
        iologsumItem.ComboBoxItems.Item(3).Switch = "filename"
        iologsumItem.ComboBoxItems.Item(4).DisplayName = "File Size"
        iologsumItem.ComboBoxItems.Item(4).Switch = "size"
        iologsumItem.ComboBoxItems.Item(5).DisplayName = "File version"
        iologsumItem.ComboBoxItems.Item(5).Switch = "version"
        iologsumItem.ComboBoxItems.Item(6).DisplayName = "Originator GUID"
        iologsumItem.ComboBoxItems.Item(6).Switch = "origguid"
        ' Entries are in alphabetical order by display name. The one labelled default comes last,
        ' and nothing in this function selects it.
        iologsumItem.ComboBoxItems.Item(7).DisplayName = "Sequence number (default)"
        iologsumItem.ComboBoxItems.Item(7).Switch = "seqnum"
        iologsumItem.ConcatenateTextValueToPrevText = True
        iologsumItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        iologsumItem.SyntaxPosition = itemSyntaxPositioN_
        ReDim Preserve ioLogSumData.Item(itemIndex)
        ioLogSumData.Item(itemIndex) = iologsumItem


        'Data File
        iologsumItem = InitializeMyCommandItem()
        itemIndex += 1
        itemSyntaxPositioN_ += 1
        iologsumItem.Index = itemIndex
        iologsumItem.DisplayName = "Data File"
        ' Data File is the only row set IsRequired here. It has no Switch, so its quoted path is
        ' placed by position, right after the sort option.
        iologsumItem.IsRequired = True
        iologsumItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        iologsumItem.InputControlType = InputControlTypeEnum.TextBox
        iologsumItem.AutoQuote = True
        iologsumItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        iologsumItem.SyntaxPosition = itemSyntaxPositioN_
        ReDim Preserve ioLogSumData.Item(itemIndex)
        ioLogSumData.Item(itemIndex) = iologsumItem

        'Help 
        Dim helpCheckBoxCommandItem As New MyCommandItem()
        itemIndex += 1
        itemSyntaxPositioN_ += 1
        With helpCheckBoxCommandItem
            .Index = itemIndex
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = itemSyntaxPositioN_
        End With
        ReDim Preserve ioLogSumData.Item(itemIndex)
        ioLogSumData.Item(itemIndex) = helpCheckBoxCommandItem

        ' After the help row itemIndex is 2, so Count becomes 2 + 1 = 3.
        ioLogSumData.Count = itemIndex + 1

        Return ioLogSumData

    End Function
#End Region

#End Region

End Module
