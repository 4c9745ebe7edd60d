''' <summary>
''' Prepares an empty top-level collection that keeps only the selected item's data, with syntax
''' positions counted from 1.
''' </summary>
Module Storage
    Function InitializeStorageData() As MyCommandItemCollection
        Dim MyCommandItemCollection As New MyCommandItemCollection
        MyCommandItemCollection.ExtractDataOfSelectedItemOnly = True
        MyCommandItemCollection.CurrentlySelectedItemIndex = -1
        Dim cmdItemIndex As Integer = -1
        Dim cmdItemSyntaxPosition As Integer = 1
    
    End Function
End Module
