''' <summary>
''' Builds the top level of a command menu tree: five sibling entries whose switches are add,
''' delete, dump, ? and show, all at syntax position 3. Add, Delete and Show get child collections
''' from the other modules' initializers, while Dump and Help have no children and are flagged to
''' execute on double-click. The function's return variable is filled in place through With and
''' returned when the function ends.
''' </summary>
Module NetIO
    Public Function InitializeNetshNetIOData() As MyCommandItemCollection
        With InitializeNetshNetIOData
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1

            ' c starts at -1 and is incremented before each entry, so it is the index of the entry
            ' being built; after five entries c is 4 and Count becomes 5.
            Dim c As Integer = -1
            Dim sp As Integer = 3

            c += 1
            ReDim Preserve .Item(c)
            .Item(c).DisplayName = "Add"
            .Item(c).FullName = "Add Configuration Entry"
            .Item(c).SyntaxPosition = sp
            .Item(c).Switch = "add"
            .Item(c).Index = c
            .Item(c).SubCommandsCollection = NetIO_Add.InitializeNetshNetIOAddData()

            c += 1
            ReDim Preserve .Item(c)
            .Item(c).DisplayName = "Delete"
            .Item(c).FullName = "Delete Configuration Entry"
            .Item(c).SyntaxPosition = sp
            .Item(c).Switch = "delete"
            .Item(c).Index = c
            .Item(c).SubCommandsCollection = NetIO_Delete.InitializeNetshNetIODeleteData()

            c += 1
            ReDim Preserve .Item(c)
            .Item(c).DisplayName = "Dump"
            .Item(c).FullName = "Display configuration script"
            .Item(c).SyntaxPosition = sp
            .Item(c).Switch = "dump"
            .Item(c).Index = c
            .Item(c).ExecuteOnDBLClick = True

            c += 1
            ReDim Preserve .Item(c)
            .Item(c).DisplayName = "Help"
            .Item(c).SyntaxPosition = sp
            .Item(c).Switch = "?"
            .Item(c).Index = c
            .Item(c).ExecuteOnDBLClick = True

            c += 1
            ReDim Preserve .Item(c)
            .Item(c).DisplayName = "Show"
            .Item(c).FullName = "Show Information"
            .Item(c).SyntaxPosition = sp
            .Item(c).Switch = "show"
            .Item(c).Index = c
            .Item(c).SubCommandsCollection = InitializeNetshNetIOShowData()

            .Count = c + 1
        End With
    End Function

End Module
