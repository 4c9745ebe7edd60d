Module Netsh_DHCP_Server_V4_Scope_Add
    ''' <summary>
    ''' Returns a collection for the scope add branch with no items defined.
    ''' </summary>
    Public Function InitializeNetshDHCPServerV4ScopeAddData() As MyCommandItemCollection
        InitializeNetshDHCPServerV4ScopeAddData.ExtractDataOfSelectedItemOnly = True ' Meaning, DONT extract the 'sub string parts' since we will  'add' values to this string'
        InitializeNetshDHCPServerV4ScopeAddData.CurrentlySelectedItemIndex = -1 ' -1 means, not selected,none of the items are highlited or currently selected
        ' Lenght and Items Count
        Dim scopeAddItemIndeX As Integer = -1
        ' With the index at -1, Count comes out as 0, so the collection starts empty.
        InitializeNetshDHCPServerV4ScopeAddData.Count = scopeAddItemIndeX + 1
    End Function
End Module
