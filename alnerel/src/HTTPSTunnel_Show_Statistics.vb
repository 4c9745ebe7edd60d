''' <summary>
''' Builds the argument table for HTTPS tunnel statistics: an optional interface-name text box and a
''' help entry. They are appended in the same grow-by-one pattern, with the index and syntax
''' counters advancing together.
''' </summary>
Module HTTPSTunnel_Show_Statistics
    Public Function InitializeNetshInterfaceHTTPSTunnelShowStatisticsData() As MyCommandItemCollection
        Dim result As MyCommandItemCollection, temp As MyCommandItem
        With result
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            ' Starting at -1 and 4, the counters give the interface item Index 0 at position 5,
            ' and help Index 1 at position 6.
            Dim ItemIndex As Integer = -1, SyntaxPos As Integer = 4
            'interface name
            temp = InitializeMyCommandItem()
            ItemIndex = ItemIndex + 1 : SyntaxPos = SyntaxPos + 1
            With temp
                .DisplayName = "interface name"
                .Switch = "interface="
                .Index = ItemIndex
                .InputControlType = InputControlTypeEnum.TextBox
                .ConcatenateTextValueToPrevText = True
                .SyntaxPosition = SyntaxPos
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            End With
            ' Preserve keeps the earlier slots when the array grows; without it, the item already
            ' stored would be lost.
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex) = temp
            'Help
            temp = New MyCommandItem
            ItemIndex = ItemIndex + 1 : SyntaxPos = SyntaxPos + 1
            With temp
                .Index = ItemIndex
                .DisplayName = "Help"
                .Switch = "?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = SyntaxPos
            End With
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex) = temp
            ' Count comes from the last index rather than being fixed up front: 1 + 1 = 2 items.
            .Count = ItemIndex + 1
        End With
        InitializeNetshInterfaceHTTPSTunnelShowStatisticsData = result
    End Function
End Module
