''' <summary>
''' Builds the Set level of the ISATAP menu: a Help item that runs on double click, then Router and
''' State branches whose children come from InitializeNetshInterfaceISATAPSetRouterData and
''' InitializeNetshInterfaceISATAPSetStateData. Each item sits at syntax position 5, one deeper than
''' the top level, and stores its own array index in Index.
''' </summary>
Module ISATAP_Set
    Public Function InitializeNetshInterfaceISATAPSetData() As MyCommandItemCollection
        InitializeNetshInterfaceISATAPSetData = Nothing
        ' Like the top level, this branch level sets ExtractDataOfSelectedItemOnly to True,
        ' whereas the two leaf collections it links to set it False and mark IsEndOfBranch.
        InitializeNetshInterfaceISATAPSetData.ExtractDataOfSelectedItemOnly = True
        InitializeNetshInterfaceISATAPSetData.CurrentlySelectedItemIndex = -1
        Dim m_TotalItems As Integer
        m_TotalItems = -1
        Dim SyntaxPosition As Integer
        ' Position 5 is one past the top level's 4; the router and state parameters linked below
        ' continue from 6.
        SyntaxPosition = 5
        m_TotalItems = m_TotalItems + 1
        ' Each block grows the array by one, keeping earlier items, so Index always equals the
        ' slot the item is stored in.
        ReDim Preserve InitializeNetshInterfaceISATAPSetData.Item(m_TotalItems)
        InitializeNetshInterfaceISATAPSetData.Item(m_TotalItems).DisplayName = "Help"
        InitializeNetshInterfaceISATAPSetData.Item(m_TotalItems).SyntaxPosition = SyntaxPosition
        InitializeNetshInterfaceISATAPSetData.Item(m_TotalItems).Switch = "?"
        InitializeNetshInterfaceISATAPSetData.Item(m_TotalItems).Index = m_TotalItems
        InitializeNetshInterfaceISATAPSetData.Item(m_TotalItems).ExecuteOnDBLClick = True
        m_TotalItems = m_TotalItems + 1
        ReDim Preserve InitializeNetshInterfaceISATAPSetData.Item(m_TotalItems)
        InitializeNetshInterfaceISATAPSetData.Item(m_TotalItems).DisplayName = "Router"
        InitializeNetshInterfaceISATAPSetData.Item(m_TotalItems).FullName = "Router Information"
        InitializeNetshInterfaceISATAPSetData.Item(m_TotalItems).SyntaxPosition = SyntaxPosition
        InitializeNetshInterfaceISATAPSetData.Item(m_TotalItems).Switch = "router"
        InitializeNetshInterfaceISATAPSetData.Item(m_TotalItems).Index = m_TotalItems
        InitializeNetshInterfaceISATAPSetData.Item(m_TotalItems).SubCommandsCollection = InitializeNetshInterfaceISATAPSetRouterData()
        m_TotalItems = m_TotalItems + 1
        ReDim Preserve InitializeNetshInterfaceISATAPSetData.Item(m_TotalItems)
        InitializeNetshInterfaceISATAPSetData.Item(m_TotalItems).DisplayName = "State"
        InitializeNetshInterfaceISATAPSetData.Item(m_TotalItems).FullName = "ISATAP State"
        InitializeNetshInterfaceISATAPSetData.Item(m_TotalItems).SyntaxPosition = SyntaxPosition
        InitializeNetshInterfaceISATAPSetData.Item(m_TotalItems).Switch = "state"
        InitializeNetshInterfaceISATAPSetData.Item(m_TotalItems).Index = m_TotalItems
        InitializeNetshInterfaceISATAPSetData.Item(m_TotalItems).SubCommandsCollection = InitializeNetshInterfaceISATAPSetStateData()
        ' Items are Help 0, Router 1 and State 2, so Count is 2 + 1 = 3.
        InitializeNetshInterfaceISATAPSetData.Count = m_TotalItems + 1
    End Function
End Module
