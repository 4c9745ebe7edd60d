''' <summary>
''' Builds the top level of the ISATAP command menu as four items: Dump, Help, Set and Show, each
''' tagged with syntax position 4 and its switch text. Set and Show are branches whose child
''' collections are built at once by InitializeNetshInterfaceISATAPSetData and
''' InitializeNetshInterfaceISATAPShowData, so one call here builds the whole tree beneath it. Dump
''' and Help have no children and are flagged to run on double click.
''' </summary>
Module ISATAP
    Public Function InitializeNetshInterfaceISATAPData() As MyCommandItemCollection
        ' Assigning Nothing resets the return value to its defaults before any field is set below.
        InitializeNetshInterfaceISATAPData = Nothing
        InitializeNetshInterfaceISATAPData.ExtractDataOfSelectedItemOnly = True
        ' -1 lies below every item index, since the indexes here start at 0.
        InitializeNetshInterfaceISATAPData.CurrentlySelectedItemIndex = -1
        Dim m_TotalItems As Integer
        ' Starts at -1 so the first increment gives index 0; each item block raises it before
        ' growing the array.
        m_TotalItems = -1
        Dim SyntaxPosition As Integer
        ' All four items share position 4; the Set level uses 5 and its leaf parameters count up
        ' from 6.
        SyntaxPosition = 4
        m_TotalItems = m_TotalItems + 1
        ' ReDim Preserve grows the array to upper bound m_TotalItems while keeping the items
        ' already stored.
        ReDim Preserve InitializeNetshInterfaceISATAPData.Item(m_TotalItems)
        InitializeNetshInterfaceISATAPData.Item(m_TotalItems).DisplayName = "Dump"
        InitializeNetshInterfaceISATAPData.Item(m_TotalItems).SyntaxPosition = SyntaxPosition
        InitializeNetshInterfaceISATAPData.Item(m_TotalItems).Switch = "dump"
        InitializeNetshInterfaceISATAPData.Item(m_TotalItems).Index = m_TotalItems
        InitializeNetshInterfaceISATAPData.Item(m_TotalItems).ExecuteOnDBLClick = True
        m_TotalItems = m_TotalItems + 1
        ReDim Preserve InitializeNetshInterfaceISATAPData.Item(m_TotalItems)
        InitializeNetshInterfaceISATAPData.Item(m_TotalItems).DisplayName = "Help"
        InitializeNetshInterfaceISATAPData.Item(m_TotalItems).SyntaxPosition = SyntaxPosition
        InitializeNetshInterfaceISATAPData.Item(m_TotalItems).Switch = "?"
        InitializeNetshInterfaceISATAPData.Item(m_TotalItems).Index = m_TotalItems
        InitializeNetshInterfaceISATAPData.Item(m_TotalItems).ExecuteOnDBLClick = True
        m_TotalItems = m_TotalItems + 1
        ReDim Preserve InitializeNetshInterfaceISATAPData.Item(m_TotalItems)
        InitializeNetshInterfaceISATAPData.Item(m_TotalItems).DisplayName = "Set"
        InitializeNetshInterfaceISATAPData.Item(m_TotalItems).FullName = "Set Configuration"
        InitializeNetshInterfaceISATAPData.Item(m_TotalItems).SyntaxPosition = SyntaxPosition
        InitializeNetshInterfaceISATAPData.Item(m_TotalItems).Switch = "set"
        InitializeNetshInterfaceISATAPData.Item(m_TotalItems).Index = m_TotalItems
        InitializeNetshInterfaceISATAPData.Item(m_TotalItems).SubCommandsCollection = InitializeNetshInterfaceISATAPSetData()
        m_TotalItems = m_TotalItems + 1
        ReDim Preserve InitializeNetshInterfaceISATAPData.Item(m_TotalItems)
        InitializeNetshInterfaceISATAPData.Item(m_TotalItems).DisplayName = "Show"
        InitializeNetshInterfaceISATAPData.Item(m_TotalItems).FullName = "Show Configuration"
        InitializeNetshInterfaceISATAPData.Item(m_TotalItems).SyntaxPosition = SyntaxPosition
        InitializeNetshInterfaceISATAPData.Item(m_TotalItems).Switch = "show"
        InitializeNetshInterfaceISATAPData.Item(m_TotalItems).Index = m_TotalItems
        InitializeNetshInterfaceISATAPData.Item(m_TotalItems).SubCommandsCollection = InitializeNetshInterfaceISATAPShowData()
        ' Count is the last index plus one: Dump 0, Help 1, Set 2 and Show 3 give 4.
        InitializeNetshInterfaceISATAPData.Count = m_TotalItems + 1
    End Function
End Module
