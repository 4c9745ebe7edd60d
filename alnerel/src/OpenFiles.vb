' Builds the top-level option list for the openfiles command: three entries, disconnect, local and
' query, each carrying a child collection built by its own initializer. All three share syntax
' position 2, and the collection extracts data of the selected entry only.
Imports Microsoft.Win32

Module OpenFiles
    Public Function InitializeOpenFilesData() As MyCommandItemCollection
        Dim myParentItem As New MyCommandItemCollection
        myParentItem.ExtractDataOfSelectedItemOnly = True
        ' -1 lies below the first item index of 0, so no entry starts out selected.
        myParentItem.CurrentlySelectedItemIndex = -1

        Dim itemIndex As Integer = -1
        Dim syntaxPosition As Integer = 2

        itemIndex += 1

        ' ReDim Preserve grows the array by one while keeping earlier entries, and Index is kept
        ' equal to the array slot.
        ReDim Preserve myParentItem.Item(itemIndex)
        With myParentItem.Item(itemIndex)
            .DisplayName = "Disconnect"
            .Description = "disconnect files and folders that have been opened remotely through a shared folder"
            .SyntaxPosition = syntaxPosition
            .Switch = "/disconnect"
            .Index = itemIndex
            .SubCommandsCollection = InitializeOpenFilesDisconnectData()
        End With

        itemIndex += 1

        ReDim Preserve myParentItem.Item(itemIndex)
        With myParentItem.Item(itemIndex)
            .DisplayName = "Local"
            .Description = "Enable or disable the system Maintain Objects List global flag"
            .SyntaxPosition = syntaxPosition
            .Switch = "/local"
            .Index = itemIndex
            .SubCommandsCollection = InitializeOpenFilesLocalData()
        End With

        itemIndex += 1

        ReDim Preserve myParentItem.Item(itemIndex)
        With myParentItem.Item(itemIndex)
            .DisplayName = "Query"
            .Description = "Query and display all open files"
            .SyntaxPosition = syntaxPosition
            .Switch = "/query"
            .Index = itemIndex
            .SubCommandsCollection = InitializeOpenFilesQueryData()

        End With

        ' itemIndex ends at 2, so Count is 3, matching the array length.
        myParentItem.Count = itemIndex + 1
        Return myParentItem
    End Function

End Module
