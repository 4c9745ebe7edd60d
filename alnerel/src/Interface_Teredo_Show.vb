''' <summary>
''' Builds the Teredo show menu: two double-click leaves, Help and State, at indexes 0 and 1 and
''' SyntaxPosition 5, so Count ends at 2. Unlike the State item in Interface_Teredo_Set, this State
''' carries no child collection.
''' </summary>
Module Interface_Teredo_Show

    Public Function InitializeNetshInterfaceTeredoShowData() As MyCommandItemCollection
        Dim m As New MyCommandItemCollection
        ' this is a group of command items not a selection list 
        m.ExtractDataOfSelectedItemOnly = True
        m.CurrentlySelectedItemIndex = -1                 ' no preselected default

        Dim i As Integer = -1
        With m
            Dim syntaxpos As Integer = 5
            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Help"
            .Item(i).SyntaxPosition = syntaxpos
            .Item(i).Switch = "?"
            .Item(i).Index = i
            .Item(i).ExecuteOnDBLClick = True

            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "State"
            .Item(i).FullName = "Teredo State"
            .Item(i).SyntaxPosition = syntaxpos
            .Item(i).Switch = "state"
            .Item(i).Index = i
            .Item(i).ExecuteOnDBLClick = True

            .Count = i + 1
        End With

        Return m
    End Function

End Module
