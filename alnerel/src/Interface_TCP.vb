''' <summary>
''' Builds the menu of TCP subcommands: seven items, each appended by raising i and growing the
''' array with ReDim Preserve. Add, Delete, Set and Show each open a child collection built by its
''' own module. Dump, Help and Reset carry no child list and run on double-click. Every item shares
''' SyntaxPosition 4, and Count is set last from the final index.
''' </summary>
Module Interface_TCP

    Public Function InitializeNetshInterfaceTCPData() As MyCommandItemCollection
        Dim m As New MyCommandItemCollection
        ' this is a group of command items not a selection list 
        m.ExtractDataOfSelectedItemOnly = True
        m.CurrentlySelectedItemIndex = -1                 ' no preselected default

        Dim i As Integer = -1
        With m
            Dim syntaxpos As Integer = 4
            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Add"
            .Item(i).FullName = "Add Configuration Entry"
            .Item(i).SyntaxPosition = syntaxpos
            .Item(i).Switch = "add"
            .Item(i).Index = i
            ' The builder is called right here, so building this menu also builds the whole Add
            ' branch beneath it. The same is true for Delete, Set and Show.
            .Item(i).SubCommandsCollection = Interface_TCP_Add.InitializeNetshInterfaceTCPAddData

            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Delete"
            .Item(i).FullName = "Delete Configuration Entry"
            .Item(i).SyntaxPosition = syntaxpos
            .Item(i).Switch = "delete"
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = Interface_TCP_Delete.InitializeNetshInterfaceTCPDeleteData

            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Dump"
            .Item(i).SyntaxPosition = syntaxpos
            .Item(i).Switch = "dump"
            .Item(i).Index = i
            ' This item has no SubCommandsCollection, so it is a leaf that runs by double-click.
            .Item(i).ExecuteOnDBLClick = True

            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Help"
            .Item(i).SyntaxPosition = syntaxpos
            .Item(i).Switch = "?"
            .Item(i).Index = i
            .Item(i).ExecuteOnDBLClick = True

            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Reset"
            .Item(i).FullName = "Reset All TCP Configuration"
            .Item(i).SyntaxPosition = syntaxpos
            .Item(i).Switch = "reset"
            .Item(i).Index = i
            .Item(i).ExecuteOnDBLClick = True

            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Set"
            .Item(i).FullName = "Set Configuration"
            .Item(i).SyntaxPosition = syntaxpos
            .Item(i).Switch = "set"
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = Interface_TCP_Set.InitializeNetshInterfaceTCPSetData

            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Show"
            .Item(i).FullName = "Show Configuration"
            .Item(i).SyntaxPosition = syntaxpos
            .Item(i).Switch = "show"
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = Interface_TCP_Show.InitializeNetshInterfaceTCPShowData

            ' After the seventh item i is 6, so Count becomes 7.
            .Count = i + 1
        End With

        Return m
    End Function

End Module
