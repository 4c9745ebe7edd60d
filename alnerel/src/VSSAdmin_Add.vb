''' <summary>
''' Builds a one-entry menu for the add command whose shadowstorage item holds the collection
''' returned by InitializeVSSAdminAddShadowStorageData as its submenu.
''' </summary>
Module VSSAdmin_Add

    ''' <summary>
    ''' Menu for the add command, one level above the option lists.
    ''' </summary>
    Public Function InitializeVSSAdminAddData() As MyCommandItemCollection
        Dim MyCommandCollectionOut As MyCommandItemCollection

        Dim LocalIndex As Integer = -1
        ' Leaf lists also start at 3 and raise it before each option, so their options begin at
        ' position 4.
        Dim LocalSyntaxPosition As Integer = 3

        With MyCommandCollectionOut
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1

            ' ADMIN_ADD_SHADOWSTORAGE
            LocalIndex += 1
            ReDim Preserve .Item(LocalIndex)
            .Item(LocalIndex).DisplayName = "Shadow storage"
            .Item(LocalIndex).SyntaxPosition = LocalSyntaxPosition
            .Item(LocalIndex).Switch = "shadowstorage"
            .Item(LocalIndex).Index = LocalIndex
            .Item(LocalIndex).SubCommandsCollection = InitializeVSSAdminAddShadowStorageData()

            ' One item at index 0 gives Count 1.
            .Count = LocalIndex + 1
        End With

        Return MyCommandCollectionOut
    End Function

End Module
