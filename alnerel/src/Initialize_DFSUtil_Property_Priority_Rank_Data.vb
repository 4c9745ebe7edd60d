''' <summary>
''' Builds the priority-rank choice level: a Display option, a Set option and Help. Display and Set
''' point to their own field-list builders. Display's builder is also used by the priority-class
''' level. The shared position counter is raised while these entries and their children are built,
''' then lowered before returning.
''' </summary>
Module Initialize_DFSUtil_Property_Priority_Rank_Data
    Public Function InitializeDFSUtilPropertyPriorityRankData() As MyCommandItemCollection
        Dim Item As MyCommandItemCollection
        Item.ExtractDataOfSelectedItemOnly = True
        Item.CurrentlySelectedItemIndex = -1
        Dim CIndex1 As Integer = -1

        ' Both child builders run inside this raised window, so their fields are numbered from one
        ' past this level's position.
        globalNextSyntaxPosition_ += 1
        CIndex1 = CIndex1 + 1
        ReDim Preserve Item.Item(CIndex1)
        Item.Item(CIndex1).DisplayName = "Display"
        Item.Item(CIndex1).Description = ""
        Item.Item(CIndex1).SyntaxPosition = globalNextSyntaxPosition_
        Item.Item(CIndex1).Switch = ""
        Item.Item(CIndex1).Index = CIndex1
        Item.Item(CIndex1).SubCommandsCollection = InitializeDFSUtilPropertyPriorityRankDisplayData()

        CIndex1 = CIndex1 + 1
        ReDim Preserve Item.Item(CIndex1)
        Item.Item(CIndex1).DisplayName = "Set"
        Item.Item(CIndex1).Description = ""
        Item.Item(CIndex1).SyntaxPosition = globalNextSyntaxPosition_
        Item.Item(CIndex1).Switch = "set"
        Item.Item(CIndex1).Index = CIndex1
        Item.Item(CIndex1).SubCommandsCollection = InitializeDFSUtilPropertyPriorityRankSetData()

        CIndex1 = CIndex1 + 1
        ReDim Preserve Item.Item(CIndex1)
        Item.Item(CIndex1).DisplayName = "Help"
        Item.Item(CIndex1).SyntaxPosition = globalNextSyntaxPosition_
        Item.Item(CIndex1).Switch = "/?"
        Item.Item(CIndex1).ExecuteOnDBLClick = True
        Item.Item(CIndex1).Index = CIndex1

        ' Restores the counter to the value the caller passed in, so later siblings at the calling
        ' level keep their positions.
        globalNextSyntaxPosition_ -= 1

        Item.Count = CIndex1 + 1

        Return Item
    End Function

End Module
