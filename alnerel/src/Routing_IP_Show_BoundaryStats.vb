''' <summary>
''' Builds the leaf collection for the show boundarystats command: one optional refresh-rate text
''' field and Help. Unlike the set leaf collections apart from loglevel, it also records a parent
''' name string.
''' </summary>
Module Routing_IP_Show_BoundaryStats

    Public Function InitializeNetshRoutingIPShowBoundaryStatsData() As MyCommandItemCollection

        With InitializeNetshRoutingIPShowBoundaryStatsData

            .Count = 2
            .Item = New MyCommandItem(1) {}
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh routing IP Show BoundaryStats"

        End With
        With InitializeNetshRoutingIPShowBoundaryStatsData.Item(0)

            .Index = 0
            .DisplayName = "Refresh Rate"
            .Switch = "rr="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' The show leaves start at position 7, one later than the set leaves, which begin at
            ' 6; Help follows at 8.
            .SyntaxPosition = 7

        End With
        With InitializeNetshRoutingIPShowBoundaryStatsData.Item(1)

            .Index = 1
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 8

        End With
    End Function

End Module
