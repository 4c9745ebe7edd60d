''' <summary>
''' Builds the Teredo set menu: Help at index 0 and State at index 1, both at SyntaxPosition 5. The
''' array grows one slot at a time with ReDim Preserve and ends with Count = 2. State opens the
''' parameter list from Interface_Show_Teredo_Set_State, which is built when this function runs, and
''' Help runs on double-click.
''' </summary>
Module Interface_Teredo_Set

    Public Function InitializeNetshInterfaceTeredoSetData() As MyCommandItemCollection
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
            .Item(i).SubCommandsCollection = Interface_Show_Teredo_Set_State.InitializeNetshInterfaceTeredoSetStateData

            .Count = i + 1
        End With

        Return m
    End Function

End Module
