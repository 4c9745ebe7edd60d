''' <summary>
''' Builds the Show sub-menu as a three-item collection: Help, Router, then State. Each item is
''' appended by growing the Item array by one with ReDim Preserve and then setting the new slot's
''' fields in place, with no separate item object. All three share syntax position 5.
''' </summary>
Module ISATAP_Show
    ''' <summary>
    ''' Builds the sub-menu under Show. Unlike under Set, Router and State here have no
    ''' sub-collection and run on double-click.
    ''' </summary>
    Public Function InitializeNetshInterfaceISATAPShowData() As MyCommandItemCollection
        ' Fields are written straight onto this reset return value, without building a new
        ' collection.
        InitializeNetshInterfaceISATAPShowData = Nothing
        ' True here, where both set builders use False; IsEndOfBranch is also left unset.
        InitializeNetshInterfaceISATAPShowData.ExtractDataOfSelectedItemOnly = True
        InitializeNetshInterfaceISATAPShowData.CurrentlySelectedItemIndex = -1
        Dim m_TotalItems As Integer
        ' Starting at -1 makes the first increment give index 0, which serves as both the array
        ' bound and the item's Index.
        m_TotalItems = -1
        Dim SyntaxPosition As Integer
        ' Same level as the Set sub-menu, one below the top menu's 4.
        SyntaxPosition = 5
        m_TotalItems = m_TotalItems + 1
        ' Help is placed first here, at index 0, whereas the set builders append it last.
        ReDim Preserve InitializeNetshInterfaceISATAPShowData.Item(m_TotalItems)
        InitializeNetshInterfaceISATAPShowData.Item(m_TotalItems).DisplayName = "Help"
        InitializeNetshInterfaceISATAPShowData.Item(m_TotalItems).SyntaxPosition = SyntaxPosition
        InitializeNetshInterfaceISATAPShowData.Item(m_TotalItems).Switch = "?"
        InitializeNetshInterfaceISATAPShowData.Item(m_TotalItems).Index = m_TotalItems
        InitializeNetshInterfaceISATAPShowData.Item(m_TotalItems).ExecuteOnDBLClick = True
        m_TotalItems = m_TotalItems + 1
        ReDim Preserve InitializeNetshInterfaceISATAPShowData.Item(m_TotalItems)
        InitializeNetshInterfaceISATAPShowData.Item(m_TotalItems).DisplayName = "Router"
        ' FullName is set for Router and State but not for Help.
        InitializeNetshInterfaceISATAPShowData.Item(m_TotalItems).FullName = "Router Information"
        InitializeNetshInterfaceISATAPShowData.Item(m_TotalItems).SyntaxPosition = SyntaxPosition
        InitializeNetshInterfaceISATAPShowData.Item(m_TotalItems).Switch = "router"
        InitializeNetshInterfaceISATAPShowData.Item(m_TotalItems).Index = m_TotalItems
        InitializeNetshInterfaceISATAPShowData.Item(m_TotalItems).ExecuteOnDBLClick = True
        m_TotalItems = m_TotalItems + 1
        ReDim Preserve InitializeNetshInterfaceISATAPShowData.Item(m_TotalItems)
        InitializeNetshInterfaceISATAPShowData.Item(m_TotalItems).DisplayName = "State"
        InitializeNetshInterfaceISATAPShowData.Item(m_TotalItems).FullName = "ISATAP State"
        InitializeNetshInterfaceISATAPShowData.Item(m_TotalItems).SyntaxPosition = SyntaxPosition
        InitializeNetshInterfaceISATAPShowData.Item(m_TotalItems).Switch = "state"
        InitializeNetshInterfaceISATAPShowData.Item(m_TotalItems).Index = m_TotalItems
        InitializeNetshInterfaceISATAPShowData.Item(m_TotalItems).ExecuteOnDBLClick = True
        ' Three items end at index 2, giving Count 3.
        InitializeNetshInterfaceISATAPShowData.Count = m_TotalItems + 1
    End Function
End Module
