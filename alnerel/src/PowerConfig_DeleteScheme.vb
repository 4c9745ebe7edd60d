''' <summary>
''' Builds a one-entry option list for deleting a scheme, holding only the shared GUID item with its
''' Index and SyntaxPosition reset for this collection.
''' </summary>
Module PowerConfig_DeleteScheme
    Public Function InitializePowerConfigDeleteSchemeData() As MyCommandItemCollection
        InitializePowerConfigDeleteSchemeData.ExtractDataOfSelectedItemOnly = False : InitializePowerConfigDeleteSchemeData.IsEndOfBranch = True : InitializePowerConfigDeleteSchemeData.CurrentlySelectedItemIndex = -1
        Dim DeclaratorIndex As Integer = -1, ItemSyntaxDisplayOrder As Integer = 2
        ' One increment takes the counters to index 0 and position 3 before the shared item is
        ' copied in. Count therefore comes out as 1.
        DeclaratorIndex += 1 : ItemSyntaxDisplayOrder += 1
        '--------------------------------------------------------------------------------------
        '/guid switch
        '--------------------------------------------------------------------------------------
        ReDim Preserve InitializePowerConfigDeleteSchemeData.Item(DeclaratorIndex) : InitializePowerConfigDeleteSchemeData.Item(DeclaratorIndex) = InitializePowerConfigGUIDSharedSwitchData() : InitializePowerConfigDeleteSchemeData.Item(DeclaratorIndex).Index = DeclaratorIndex : InitializePowerConfigDeleteSchemeData.Item(DeclaratorIndex).SyntaxPosition = ItemSyntaxDisplayOrder
        InitializePowerConfigDeleteSchemeData.Count = DeclaratorIndex + 1
    End Function
End Module
