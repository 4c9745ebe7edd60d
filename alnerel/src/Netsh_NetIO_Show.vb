''' <summary>
''' Builds the child collection behind the Show entry at syntax position 4: a bindingfilters entry
''' and a Help entry, with Count ending at 2.
''' </summary>
Module Netsh_NetIO_Show
    Public Function InitializeNetshNetIOShowData() As MyCommandItemCollection
        With InitializeNetshNetIOShowData
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1

            Dim c As Integer = -1
            Dim sp As Integer = 4

            c += 1
            ReDim Preserve .Item(c)
            .Item(c).DisplayName = "Binding filters"
            .Item(c).SyntaxPosition = sp
            .Item(c).Switch = "bindingfilters"
            .Item(c).Index = c
            ' bindingfilters is flagged to execute on double-click and also carries a child
            ' collection, whose only parameter, store=, is optional.
            .Item(c).ExecuteOnDBLClick = True
            .Item(c).SubCommandsCollection = NetIO_Show_BindingFilter.InitializeNetshNetIOShowBindingFilterData()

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
