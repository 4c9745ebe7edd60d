''' <summary>
''' Builds a five-entry Netsh RemoteAccess submenu (Add, Delete, Dump, Set, Show) at syntax position
''' 4, using a fixed array of upper bound 4 and Count 5 that must stay in step. None of the entries
''' has a child menu, and only Dump is marked as a leaf that runs on double-click. The slot counter
''' C doubles as each entry's Index, and the last entry, Show at slot 4, is filled without a
''' following increment.
''' </summary>
Module RemoteAccess_RemoteAccess
    Public Function InitializeNetshRemoteAccessRemoteAccessData() As MyCommandItemCollection
        Dim CommandItemCollection As New MyCommandItemCollection

        Dim C As Integer = 0
        ReDim CommandItemCollection.Item(4)
        CommandItemCollection.Count = 5
        CommandItemCollection.ExtractDataOfSelectedItemOnly = True
        ' -1 is outside slots 0 to 4, so nothing starts selected.
        CommandItemCollection.CurrentlySelectedItemIndex = -1
        CommandItemCollection.ParentName = "Netsh RemoteAccess"

        CommandItemCollection.Item(C).DisplayName = "Add"
        CommandItemCollection.Item(C).Switch = "add"
        CommandItemCollection.Item(C).SyntaxPosition = 4
        CommandItemCollection.Item(C).Index = C
        C += 1

        CommandItemCollection.Item(C).DisplayName = "Delete"
        CommandItemCollection.Item(C).Switch = "delete"
        CommandItemCollection.Item(C).SyntaxPosition = 4
        CommandItemCollection.Item(C).Index = C
        C += 1

        CommandItemCollection.Item(C).DisplayName = "Dump"
        CommandItemCollection.Item(C).Switch = "dump"
        CommandItemCollection.Item(C).SyntaxPosition = 4
        CommandItemCollection.Item(C).Index = C
        CommandItemCollection.Item(C).ExecuteOnDBLClick = True
        CommandItemCollection.Item(C).IsLeaf = True
        C += 1

        CommandItemCollection.Item(C).DisplayName = "Set"
        CommandItemCollection.Item(C).Switch = "set"
        CommandItemCollection.Item(C).SyntaxPosition = 4
        CommandItemCollection.Item(C).Index = C
        C += 1

        CommandItemCollection.Item(C).DisplayName = "Show"
        CommandItemCollection.Item(C).Switch = "show"
        CommandItemCollection.Item(C).SyntaxPosition = 4
        CommandItemCollection.Item(C).Index = C

        Return CommandItemCollection
    End Function
End Module
