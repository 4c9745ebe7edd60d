' Builds the three-verb virtual directory menu: each verb sits at position 5, with its child list
' built eagerly by the create, delete and query builders below.
Imports System.Windows.Forms.Form

Module IIS_VirtualDirectory
Public Function InitializeIISVirtualDirectoryData() As MyCommandItemCollection
    Dim collection As New MyCommandItemCollection
    ' New MyCommandItem(2) {} allocates three slots, 0 to 2, the same as ReDim Item(2), so Count
    ' is 3.
    collection.Item = New MyCommandItem(2) {}
    collection.Count = 3
    collection.ExtractDataOfSelectedItemOnly = True
    collection.CurrentlySelectedItemIndex = -1

    With collection.Item(0)
        .DisplayName = "Create"
        .Switch = "/create"
        .SyntaxPosition = 5
        .Index = 0
        .SubCommandsCollection = InitializeIISVirtualDirectoryCreateData()
    End With

    With collection.Item(1)
        .DisplayName = "Delete"
        .Switch = "/delete"
        .SyntaxPosition = 5
        .Index = 1
        .SubCommandsCollection = InitializeIISVirtualDirectoryDeleteData()
    End With

    With collection.Item(2)
        .DisplayName = "Query"
        .Switch = "/query"
        .SyntaxPosition = 5
        .Index = 2
        .SubCommandsCollection = InitializeIISVirtualDirectoryQueryData()
    End With

    Return collection
End Function

End Module
