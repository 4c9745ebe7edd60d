''' <summary>
''' Builds the priority-class choice level: a Display option, a Set option and Help. Display reuses
''' the field list from InitializeDFSUtilPropertyPriorityRankDisplayData, so both priority branches
''' show the same display fields. Set gets its own list, which adds a Class field. The shared
''' position counter is raised for these entries and lowered again before returning.
''' </summary>
Module Initialize_DFSUtil_Property_PriorityClass_Data
    Public Function InitializeDFSUtilPropertyPriorityClassData() As MyCommandItemCollection
        Dim Item As MyCommandItemCollection
        Item.ExtractDataOfSelectedItemOnly = True
        Item.CurrentlySelectedItemIndex = -1
        Dim CIndex1 As Integer = -1

        ' Both child builders run while the counter is raised, so their fields are numbered from
        ' one past this level.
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
        Item.Item(CIndex1).SubCommandsCollection = InitializeDFSUtilPropertyPriorityClassSetData()

        CIndex1 = CIndex1 + 1
        ReDim Preserve Item.Item(CIndex1)
        Item.Item(CIndex1).DisplayName = "Help"
        Item.Item(CIndex1).SyntaxPosition = globalNextSyntaxPosition_
        Item.Item(CIndex1).Switch = "/?"
        Item.Item(CIndex1).ExecuteOnDBLClick = True
        Item.Item(CIndex1).Index = CIndex1

        ' Balances the increment above, so the counter goes back to the caller unchanged.
        globalNextSyntaxPosition_ -= 1

        Item.Count = CIndex1 + 1

        Return Item
    End Function

End Module
