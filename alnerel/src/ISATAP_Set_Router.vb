''' <summary>
''' Builds the leaf collection for setting the ISATAP router: name, state and resolution interval
''' parameters, then a Help item. Each parameter writes a switch ending in "=" and is flagged to
''' join its value to the preceding text, taking input from a text box, a combo box or both.
''' SyntaxPosition rises by one per item, so the parameters sit at 6, 7 and 8 and Help at 9.
''' </summary>
Module ISATAP_Set_Router
    Public Function InitializeNetshInterfaceISATAPSetRouterData() As MyCommandItemCollection
        InitializeNetshInterfaceISATAPSetRouterData = Nothing
        InitializeNetshInterfaceISATAPSetRouterData.ExtractDataOfSelectedItemOnly = False
        InitializeNetshInterfaceISATAPSetRouterData.IsEndOfBranch = True
        InitializeNetshInterfaceISATAPSetRouterData.CurrentlySelectedItemIndex = -1
        Dim o As MyCommandItem
        ' Both counters are raised at the top of each item block, so the first item gets Index 0
        ' and SyntaxPosition 6.
        Dim m_TotalItems As Integer = -1
        Dim SyntaxPosition As Integer = 5
        ' o is refilled from InitializeMyCommandItem before each parameter, so each one starts
        ' from that value rather than the previous parameter's settings.
        o = InitializeMyCommandItem()
        m_TotalItems = m_TotalItems + 1
        SyntaxPosition = SyntaxPosition + 1
        o.Index = m_TotalItems
        o.DisplayName = "ISATAP Router Name"
        o.Switch = "name="
        o.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' One slot (upper bound 0) and Count 1 match the single Default entry written below.
        ReDim o.ComboBoxItems.Item(0)
        o.ComboBoxItems.Count = 1
        Call IncrementComboIndex(True, True)
        o.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Default"
        o.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "default"
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        o.SyntaxPosition = SyntaxPosition
        ReDim Preserve InitializeNetshInterfaceISATAPSetRouterData.Item(m_TotalItems)
        InitializeNetshInterfaceISATAPSetRouterData.Item(m_TotalItems) = o
        o = InitializeMyCommandItem()
        m_TotalItems = m_TotalItems + 1
        SyntaxPosition = SyntaxPosition + 1
        o.Index = m_TotalItems
        o.DisplayName = "State"
        o.Switch = "state="
        o.InputControlType = InputControlTypeEnum.ComboBox
        ' Three slots (upper bound 2) and Count 3 match the Enabled, Disabled and Default pairs
        ' below; adding an entry means raising both.
        ReDim o.ComboBoxItems.Item(2)
        o.ComboBoxItems.Count = 3
        IncrementComboIndex(True, True)
        o.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Enabled"
        o.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "enabled"
        o.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Disabled"
        o.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "disabled"
        o.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Default"
        o.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "default"
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        o.SyntaxPosition = SyntaxPosition
        ReDim Preserve InitializeNetshInterfaceISATAPSetRouterData.Item(m_TotalItems)
        InitializeNetshInterfaceISATAPSetRouterData.Item(m_TotalItems) = o
        o = InitializeMyCommandItem()
        m_TotalItems = m_TotalItems + 1
        SyntaxPosition = SyntaxPosition + 1
        o.Index = m_TotalItems
        o.DisplayName = "Resolution Interval (Minutes)"
        o.Switch = "interval="
        ' The interval is typed in free form, so no combo list is created for it.
        o.InputControlType = InputControlTypeEnum.TextBox
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        o.SyntaxPosition = SyntaxPosition
        ReDim Preserve InitializeNetshInterfaceISATAPSetRouterData.Item(m_TotalItems)
        InitializeNetshInterfaceISATAPSetRouterData.Item(m_TotalItems) = o
        ' Help is built with New rather than InitializeMyCommandItem and takes the help colour and
        ' IsHelpItem instead of the group colour.
        Dim o1 As New MyCommandItem
        m_TotalItems = m_TotalItems + 1
        SyntaxPosition = SyntaxPosition + 1
        o1.Index = m_TotalItems
        o1.DisplayName = "Help"
        o1.Switch = "?"
        o1.ExecuteOnDBLClick = True
        o1.PermanentBgColor = globalHelpItemBackgroundColoR_
        o1.IsHelpItem = True
        o1.SyntaxPosition = SyntaxPosition
        ReDim Preserve InitializeNetshInterfaceISATAPSetRouterData.Item(m_TotalItems)
        InitializeNetshInterfaceISATAPSetRouterData.Item(m_TotalItems) = o1
        ' Four items with indexes 0 to 3 give Count 4.
        InitializeNetshInterfaceISATAPSetRouterData.Count = m_TotalItems + 1
    End Function

End Module
