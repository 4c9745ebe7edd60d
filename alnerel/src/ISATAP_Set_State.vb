''' <summary>
''' Builds the leaf collection for setting the ISATAP state: one required State parameter chosen
''' from Enabled, Disabled or Default, followed by a Help item. The parameter sits at syntax
''' position 6 and Help at 7, each one past the previous item. The collection ends its branch, so
''' neither item carries child commands.
''' </summary>
Module ISATAP_Set_State
    Public Function InitializeNetshInterfaceISATAPSetStateData() As MyCommandItemCollection
        InitializeNetshInterfaceISATAPSetStateData = Nothing
        InitializeNetshInterfaceISATAPSetStateData.ExtractDataOfSelectedItemOnly = False
        InitializeNetshInterfaceISATAPSetStateData.IsEndOfBranch = True
        InitializeNetshInterfaceISATAPSetStateData.CurrentlySelectedItemIndex = -1
        Dim o As MyCommandItem
        ' Both counters are raised before each item, so State gets Index 0 and position 6, and
        ' Help Index 1 and position 7.
        Dim m_TotalItems As Integer = -1
        Dim SyntaxPosition As Integer = 5
        o = InitializeMyCommandItem()
        m_TotalItems = m_TotalItems + 1
        SyntaxPosition = SyntaxPosition + 1
        o.Index = m_TotalItems
        o.DisplayName = "State"
        o.Switch = "state="
        o.InputControlType = InputControlTypeEnum.ComboBox
        ' Unlike the router parameters, this one is marked required.
        o.IsRequired = True
        ' Upper bound 2 and Count 3 must agree with the three display and switch pairs below.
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
        ReDim Preserve InitializeNetshInterfaceISATAPSetStateData.Item(m_TotalItems)
        InitializeNetshInterfaceISATAPSetStateData.Item(m_TotalItems) = o
        ' Help uses New MyCommandItem, the help colour and IsHelpItem, which sets it apart from
        ' the parameter.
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
        ReDim Preserve InitializeNetshInterfaceISATAPSetStateData.Item(m_TotalItems)
        InitializeNetshInterfaceISATAPSetStateData.Item(m_TotalItems) = o1
        ' Indexes 0 and 1 give Count 2.
        InitializeNetshInterfaceISATAPSetStateData.Count = m_TotalItems + 1
    End Function

End Module
