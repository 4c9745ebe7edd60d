''' <summary>
''' Builds the first-level menu for the rename command. It has the same layout as add and delete,
''' but its server and group entries point to the rename leaf collections and use shorter full
''' names.
''' </summary>
Module NAP_Client_Rename

    ' DESCRIPTION='Renames a trusted server or trusted server group on a NAP client.'

    Public Function InitializeNetshNAPClientRenameData() As MyCommandItemCollection
        InitializeNetshNAPClientRenameData = New MyCommandItemCollection
        With InitializeNetshNAPClientRenameData

            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1


            ' Entries go into slots 0 to 2 at the shared position 5, so Count is 3.
            Dim i As Integer = -1
            Dim syntaxPos As Integer = 5

            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Server"
            .Item(i).FullName = "Trusted Server"
            .Item(i).SyntaxPosition = syntaxPos
            .Item(i).Switch = "server"
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = InitializeNetshNAPClientRenameServerData()
            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Help"
            .Item(i).SyntaxPosition = syntaxPos
            .Item(i).Switch = "help"
            .Item(i).Index = i
            .Item(i).ExecuteOnDBLClick = True
            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Trusted srv grp"
            .Item(i).FullName = "Trusted Server Group"
            .Item(i).SyntaxPosition = syntaxPos
            .Item(i).Switch = "trustedservergroup"
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = InitializeNetshNAPClientRenameTrustedSrvGrpData()
            .Count = i + 1
        End With
    End Function

End Module
