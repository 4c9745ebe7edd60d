''' <summary>
''' Builds the two branch items, Set and Show, at syntax position 3 under the RSS Admin level; each
''' carries its own nested collection and is marked to execute on double-click, and Count ends at 2.
''' </summary>
Module RSS_Admin
    Public Function InitializeRSSAdminData() As MyCommandItemCollection
        InitializeRSSAdminData.ExtractDataOfSelectedItemOnly = True
        InitializeRSSAdminData.CurrentlySelectedItemIndex = -1
        ' Matches the starting value of SyntxPos in the Set leaf list, whose items therefore begin
        ' at position 4.
        Dim BranchSyntaxPos As Integer = 3
        '~~
        Dim i As Integer = -1
        '~~~~~~~~~~~~~~~~~~~~
        '  Start of Sub Cmds
        '~~~~~~~~~~~~~~~~~~~~
        i += 1
        ReDim Preserve InitializeRSSAdminData.Item(i)
        With InitializeRSSAdminData.Item(i)
            .DisplayName = "Set"
            .SyntaxPosition = BranchSyntaxPos
            .Switch = "set"
            .Index = i
            .ExecuteOnDBLClick = True
            .SubCommandsCollection = InitializeRSSAdminSetData()
        End With
        '~~
        i += 1
        ReDim Preserve InitializeRSSAdminData.Item(i)
        With InitializeRSSAdminData.Item(i)
            .DisplayName = "Show"
            .SyntaxPosition = BranchSyntaxPos
            .Switch = "show"
            .Index = i
            .ExecuteOnDBLClick = True
            .SubCommandsCollection = InitializeRSSAdminShowData()
        End With
        '~~~~~~~~~~~~~~~~~~~~
        '  End of Sub Cmds
        '~~~~~~~~~~~~~~~~~~~~
        InitializeRSSAdminData.Count = i + 1

    End Function
End Module
