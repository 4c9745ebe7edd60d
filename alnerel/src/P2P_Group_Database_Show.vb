''' <summary>
''' Builds the show submenu of the group database with Statistics and Help entries. It raises
''' globalNextSyntaxPosition_ by one to get its own level, and it hands the Statistics parameter
''' list a counter reset to that level, so that list starts one level deeper.
''' </summary>
Module P2P_Group_Database_Show

    Public Function InitializeNetshP2PGroupDatabaseShowData() As MyCommandItemCollection
        Dim Dat As New MyCommandItemCollection
        Dat.ExtractDataOfSelectedItemOnly = True
        Dat.CurrentlySelectedItemIndex = -1

        Dim i As Integer = -1
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
        Dim SyntaxPosition As Integer = globalNextSyntaxPosition_

        i = i + 1
        ' With the counter at P here, the statistics builder raises it to P+1, and the reset on
        ' the Help entry then puts it back to P, which is the value the caller sees.
        globalNextSyntaxPosition_ = SyntaxPosition
        ReDim Preserve Dat.Item(i)
        Dat.Item(i).DisplayName = "Statistics"
        Dat.Item(i).FullName = "Database Statistics"
        Dat.Item(i).SyntaxPosition = SyntaxPosition
        Dat.Item(i).Switch = "statistics"
        Dat.Item(i).Index = i
        Dat.Item(i).SubCommandsCollection = InitializeNetshP2PGroupDatabaseShowStatisticsData()

        i = i + 1
        globalNextSyntaxPosition_ = SyntaxPosition
        ReDim Preserve Dat.Item(i)
        Dat.Item(i).DisplayName = "Help"
        Dat.Item(i).SyntaxPosition = SyntaxPosition
        Dat.Item(i).Switch = "?"
        Dat.Item(i).Index = i
        Dat.Item(i).ExecuteOnDBLClick = True

        Dat.Count = i + 1
        Return Dat
    End Function


End Module
