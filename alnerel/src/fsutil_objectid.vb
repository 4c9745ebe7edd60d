''' <summary>
''' Builds the object ID menu level: four alternative entries whose Switch text is create, delete,
''' query and set, each holding the argument collection returned by its own module's initializer.
''' All four share SyntaxPosition 3, so they compete for one slot. Every child collection is built
''' eagerly when this function runs, so the whole branch exists before any entry is picked.
''' </summary>
Module FSUtil_ObjectID
    Public Function InitializeFSUtilObjectIDData() As MyCommandItemCollection

        Dim oMyCommandItemCollection As MyCommandItemCollection

        oMyCommandItemCollection = New MyCommandItemCollection

        With oMyCommandItemCollection
            ' ReDim .Item(3) gives slots 0 to 3, which is why Count is 4; change the two together.
            ReDim .Item(3)
            .Count = 4
            .ExtractDataOfSelectedItemOnly = True   'So when the execute button is pressed we won't save the data that isn't needed.

            .CurrentlySelectedItemIndex = -1

            .Item(0).DisplayName = "Create"
            .Item(0).Switch = "create"
            .Item(0).SyntaxPosition = 3
            .Item(0).Index = 0
            .Item(0).SubCommandsCollection = FSUtil_ObjectID_Create.InitializeFSUtilObjectIDCreateData()

            .Item(1).DisplayName = "Delete"
            .Item(1).Switch = "delete"
            .Item(1).SyntaxPosition = 3
            .Item(1).Index = 1
            .Item(1).SubCommandsCollection = FSUtil_ObjectID_Delete.InitializeFSUtilObjectIDDeleteData()

            .Item(2).DisplayName = "Query"
            .Item(2).Switch = "query"
            .Item(2).SyntaxPosition = 3
            .Item(2).Index = 2
            .Item(2).SubCommandsCollection = FSUtil_ObjectID_Query.InitializeFSUtilObjectIDQueryData()

            .Item(3).DisplayName = "Set"
            .Item(3).Switch = "set"
            .Item(3).SyntaxPosition = 3
            .Item(3).Index = 3
            .Item(3).SubCommandsCollection = FSUtil_ObjectID_Set.InitializeFSUtilObjectIDSetData()

        End With

        Return oMyCommandItemCollection

    End Function
End Module
