''' <summary>
''' Returns a new MyCommandItem for item builders to fill.
''' </summary>
Module Functions

    Public Function InitializeMyCommandItem() As MyCommandItem
        Return New MyCommandItem
    End Function

End Module
