''' <summary>
''' Builds the group database menu with Dump, Help and Show entries. It takes its level from the
''' shared counter globalNextSyntaxPosition_: it raises the counter by one and uses that value for
''' all three entries. Before each entry it resets the counter to that value, so the Show subtree,
''' which is built right away, starts exactly one level deeper.
''' </summary>
Module P2P_Group_Database

    Public Function InitializeNetshP2PGroupDatabaseData() As MyCommandItemCollection
        Dim Dat As New MyCommandItemCollection
        Dat.ExtractDataOfSelectedItemOnly = True
        Dat.CurrentlySelectedItemIndex = -1

        Dim i As Integer = -1
        ' If the counter is G on entry, every entry here gets G+1.
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
        Dim SyntaxPosition As Integer = globalNextSyntaxPosition_

        i = i + 1
        globalNextSyntaxPosition_ = SyntaxPosition
        ReDim Preserve Dat.Item(i)
        Dat.Item(i).DisplayName = "Dump"
        Dat.Item(i).FullName = "Display configuration script"
        Dat.Item(i).SyntaxPosition = SyntaxPosition
        Dat.Item(i).Switch = "dump"
        Dat.Item(i).Index = i
        Dat.Item(i).ExecuteOnDBLClick = True

        i = i + 1
        globalNextSyntaxPosition_ = SyntaxPosition
        ReDim Preserve Dat.Item(i)
        Dat.Item(i).DisplayName = "Help"
        Dat.Item(i).SyntaxPosition = SyntaxPosition
        Dat.Item(i).Switch = "?"
        Dat.Item(i).Index = i
        Dat.Item(i).ExecuteOnDBLClick = True

        i = i + 1
        ' The reset happens just before the Show builder runs, so that builder computes G+2
        ' whatever earlier siblings left in the counter; when it returns, the counter holds G+2.
        globalNextSyntaxPosition_ = SyntaxPosition
        ReDim Preserve Dat.Item(i)
        Dat.Item(i).DisplayName = "Show"
        Dat.Item(i).FullName = "Display Information"
        Dat.Item(i).SyntaxPosition = SyntaxPosition
        Dat.Item(i).Switch = "show"
        Dat.Item(i).Index = i
        Dat.Item(i).SubCommandsCollection = InitializeNetshP2PGroupDatabaseShowData()

        Dat.Count = i + 1
        Return Dat
    End Function


End Module
