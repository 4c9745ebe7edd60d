''' <summary>
''' Builds the first-level menu for the add command as three entries that all share syntax position
''' 5: server, help and trusted server group. The server and group entries each get a sub-collection
''' from their leaf builder, and both are built right away while this array is filled. The help
''' entry between them gets no sub-collection and no full name, and is marked to run on double-click
''' instead.
''' </summary>
Module NAP_Client_Add

    ' DESCRIPTION='Adds a configuration element of a trusted NAP server or a trusted server 
    ' group to a component on a NAP client.'

    Public Function InitializeNetshNAPClientAddData() As MyCommandItemCollection
        InitializeNetshNAPClientAddData = New MyCommandItemCollection
        With InitializeNetshNAPClientAddData

            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1


            ' i starts at -1 and is raised before each ReDim Preserve, so each entry lands in the
            ' new last slot and its Index equals its array position; after three entries i is 2
            ' and Count becomes 3.
            Dim i As Integer = -1
            Dim syntaxPos As Integer = 5

            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Server"
            .Item(i).FullName = "Trusted Server Configuration"
            .Item(i).SyntaxPosition = syntaxPos
            .Item(i).Switch = "server"
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = InitializeNetshNAPClientAddServerData()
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
            .Item(i).SubCommandsCollection = InitializeNetshNAPClientAddTrustedSrvGroupData()
            .Count = i + 1
        End With
    End Function

End Module
