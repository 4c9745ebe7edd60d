Module Functions

    ''' <summary>
    ''' Returns a new item with constructor defaults. Every option block starts from it.
    ''' </summary>
    Public Function InitializeMyCommandItem() As MyCommandItem
        Dim x As New MyCommandItem
        Return x
    End Function

End Module
