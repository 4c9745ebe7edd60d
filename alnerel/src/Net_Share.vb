''' <summary>
''' Builds the Net Share menu of four actions: Show, Create, Modify and Delete. Each action holds a
''' sub-collection from its own initializer. Because those initializers are called here, every call
''' builds all four branches at once, while only the selected action's data is extracted.
''' </summary>
Module Net_Share
    Public Function InitializeNetShareData() As MyCommandItemCollection
        InitializeNetShareData = Nothing
        With InitializeNetShareData
            ' The bound 3 gives four elements, which matches the Count of 4 below.
            .Item = New MyCommandItem(3) {}

            .Count = 4
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Net Share"

            .Item(0).DisplayName = "Show"
            .Item(0).SyntaxPosition = 4
            .Item(0).Index = 0
            .Item(0).ExecuteOnDBLClick = True
            ' Each action is flagged as a leaf that runs on double-click, unlike the two Net Print
            ' entries, which set neither flag.
            .Item(0).IsLeaf = True
            .Item(0).SubCommandsCollection = InitializeNetShareShowData()

            .Item(1).DisplayName = "Create"
            .Item(1).SyntaxPosition = 4
            .Item(1).Index = 1
            .Item(1).ExecuteOnDBLClick = True
            .Item(1).IsLeaf = True
            .Item(1).SubCommandsCollection = InitializeNetShareCreateData()

            .Item(2).DisplayName = "Modify"
            .Item(2).SyntaxPosition = 4
            .Item(2).Index = 2
            .Item(2).ExecuteOnDBLClick = True
            .Item(2).IsLeaf = True
            .Item(2).SubCommandsCollection = InitializeNetShareModifyData()

            .Item(3).DisplayName = "Delete"
            .Item(3).SyntaxPosition = 4
            .Item(3).Index = 3
            .Item(3).ExecuteOnDBLClick = True
            .Item(3).IsLeaf = True
            .Item(3).SubCommandsCollection = InitializeNetShareDeleteData()

        End With
    End Function
End Module
