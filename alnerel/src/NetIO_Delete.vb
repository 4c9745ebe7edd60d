''' <summary>
''' Builds the child collection behind the Delete entry: a bindingfilter entry whose own children
''' come from the binding-filter parameter builder, and a Help entry that executes on double-click.
''' Both sit at syntax position 4, one past the parent level's 3, and Count ends at 2.
''' </summary>
Module NetIO_Delete
    Public Function InitializeNetshNetIODeleteData() As MyCommandItemCollection
        With InitializeNetshNetIODeleteData
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1

            Dim c As Integer = -1
            Dim sp As Integer = 4

            c += 1
            ReDim Preserve .Item(c)
            .Item(c).DisplayName = "Binding filter"
            .Item(c).SyntaxPosition = sp
            .Item(c).Switch = "bindingfilter"
            .Item(c).Index = c
            .Item(c).SubCommandsCollection = InitializeNetshNetIODeleteBindingFilterData()

            c += 1
            ReDim Preserve .Item(c)
            .Item(c).DisplayName = "Help"
            .Item(c).SyntaxPosition = sp
            .Item(c).Switch = "?"
            .Item(c).Index = c
            .Item(c).ExecuteOnDBLClick = True

            .Count = c + 1
        End With
    End Function

End Module
