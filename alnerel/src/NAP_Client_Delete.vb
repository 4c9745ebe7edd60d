''' <summary>
''' Builds the first-level menu for the delete command. It has the same three entries at syntax
''' position 5 as the add menu, but its server and trusted server group entries attach the delete
''' leaf collections.
''' </summary>
Module NAP_Client_Delete

    ' DESCRIPTION='Deletes a trusted NAP server on a NAP client.'

    Public Function InitializeNetshNAPClientDeleteData() As MyCommandItemCollection
        InitializeNetshNAPClientDeleteData = New MyCommandItemCollection
        With InitializeNetshNAPClientDeleteData
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1

            ' Each entry is appended at i after increment, so Index matches the slot; three
            ' entries give i = 2 and Count = 3.
            Dim i As Integer = -1
            Dim syntaxPos As Integer = 5

            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Server"
            .Item(i).FullName = "Trusted Server Configuration"
            .Item(i).SyntaxPosition = syntaxPos
            .Item(i).Switch = "server"
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = InitializeNetshNAPClientDeleteServerData()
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
            .Item(i).FullName = "Trusted Server Group Configuration"
            .Item(i).SyntaxPosition = syntaxPos
            .Item(i).Switch = "trustedservergroup"
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = InitializeNetshNAPClientDeleteTrustedSrvGroupData()
            .Count = i + 1
        End With
    End Function

End Module
