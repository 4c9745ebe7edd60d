''' <summary>
''' Builds the FTP directory menu of three alternative commands: create, delete and query. Each has
''' SyntaxPosition 5 and a child collection built by the matching module's function, which is called
''' here through its module-qualified name.
''' </summary>
Module IIS_FTPDirectory 'FINISHED
    Public Function InitializeIISFTPDirectoryData() As MyCommandItemCollection

        Dim MyInitialCmdsColl As MyCommandItemCollection

        'Initialize FTP Directory Item 
        With MyInitialCmdsColl
            ' An upper bound of 2 gives three slots, which must agree with the Count of 3 set on
            ' the next line.
            ReDim .Item(2)
            .Count = 3
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1


            .Item(0).DisplayName = "Create"
            .Item(0).Switch = "/create"
            .Item(0).SyntaxPosition = 5
            .Item(0).Index = 0
            .Item(0).SubCommandsCollection = IIS_FTPDirectory_Create.InitializeIISFTPDirectoryCreateData()

            .Item(1).DisplayName = "Delete"
            .Item(1).Switch = "/delete"
            .Item(1).SyntaxPosition = 5
            .Item(1).Index = 1
            .Item(1).SubCommandsCollection = IIS_FTPDirectory_Delete.InitializeIISFTPDirectoryDeleteData()

            .Item(2).DisplayName = "Query"
            .Item(2).Switch = "/query"
            .Item(2).SyntaxPosition = 5
            .Item(2).Index = 2
            .Item(2).SubCommandsCollection = IIS_FTPDirectory_Query.InitializeIISFTPDirectoryQueryData()

        End With
        Return MyInitialCmdsColl
    End Function
End Module
