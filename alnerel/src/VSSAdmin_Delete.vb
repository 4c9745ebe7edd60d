''' <summary>
''' Builds the branching level for delete commands from two items, "Shadows" and "Shadow storage".
''' Each item carries, as its SubCommandsCollection, the leaf collection built by
''' InitializeVSSAdminDeleteShadowsData or InitializeVSSAdminDeleteShadowStorageData. Unlike those
''' leaves, this level sets ExtractDataOfSelectedItemOnly to True and leaves IsEndOfBranch unset.
''' </summary>
Module VSSAdmin_Delete

    Public Function InitializeVSSAdminDeleteData() As MyCommandItemCollection
        Dim MyCommandCollectionOut As MyCommandItemCollection

        Dim LocalIndex As Integer = -1
        Dim LocalSyntaxPosition As Integer = 3

        With MyCommandCollectionOut
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1

            ' LocalSyntaxPosition is never advanced here, so both items share SyntaxPosition 3 and
            ' sit one step before the leaf options, which start at 4.
            LocalIndex += 1
            ReDim Preserve .Item(LocalIndex)
            .Item(LocalIndex).DisplayName = "Shadows"
            .Item(LocalIndex).SyntaxPosition = LocalSyntaxPosition
            .Item(LocalIndex).Switch = "shadows"
            .Item(LocalIndex).Index = LocalIndex
            .Item(LocalIndex).SubCommandsCollection = InitializeVSSAdminDeleteShadowsData()

            LocalIndex += 1
            ReDim Preserve .Item(LocalIndex)
            .Item(LocalIndex).DisplayName = "Shadow storage"
            .Item(LocalIndex).SyntaxPosition = LocalSyntaxPosition
            .Item(LocalIndex).Switch = "shadowstorage"
            .Item(LocalIndex).Index = LocalIndex
            .Item(LocalIndex).SubCommandsCollection = InitializeVSSAdminDeleteShadowStorageData()

            .Count = LocalIndex + 1
        End With

        Return MyCommandCollectionOut

    End Function

End Module
