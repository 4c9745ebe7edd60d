Module P2P_Group_Resolve
    '' 
    ''netsh exec p2p group resolve 
    ''p2p> group> resolve
    ''     

    '' Adds the parameters of the command "netsh exec p2p group resolve " 
    Public Function InitializeNetshP2PGroupResolveData() As MyCommandItemCollection
        InitializeNetshP2PGroupResolveData = Nothing  '' Clear any previously assigned values
        With InitializeNetshP2PGroupResolveData
            Dim m_Instance As MyCommandItem '' Create a new instance of the MyCommandItem type
            m_Instance = New MyCommandItem
            ' This is a parameter list, so items are not limited to the selected one and the
            ' branch ends here.
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            '' 
            Dim Index As Integer = -1  '' Refers to the index of the current item in the collection
            '' This keeps track of the next available value of the SyntaxPosition member which is formed by this function
            '' but must be unique for every new netsh command branch. 
            '' The SyntaxPosition members of the newly formed netsh branch will start from this value.
            '' 
            globalNextSyntaxPosition_ += 1
            ' If the global was 20, it becomes 21, and Any/Remote, Group, Cloud Name and Help get
            ' 22, 23, 24 and 25.
            Dim CurrentSyntaxPosition As Integer = globalNextSyntaxPosition_
            '' 
            '' For "Any/Remote" Item >>>>> 
            '' 
            m_Instance = InitializeMyCommandItem()  '' Initialize the newly created instance  
            Index += 1  '' increment the counter to point to the 'next' item where the parameter of the form "Any/Remote" will be assigned. 
            CurrentSyntaxPosition += 1  '' This variable keeps track of the next available value of the SyntaxPosition member which is formed by this function 
            '' but must be unique for each command. Every command in netsh has a SyntaxPosition member that distinguishes it from others. 
            m_Instance.Index = Index '' Assign the index of this parameter inside the collection 
            m_Instance.DisplayName = "Any/Remote"   '' Assign the rest of the values that make up the parameter 
            ' The combo is required, and its list holds only the two entries added below.
            m_Instance.InputControlType = InputControlTypeEnum.ComboBox
            m_Instance.IsRequired = True
            m_Instance.AutoQuote = True
            '' 
            IncrementComboIndex(True, True)
            '' 
            '' Assign "Any/Remote" combo box items
            SetComboBoxData(m_Instance.ComboBoxItems, "Any", "any", IncrementComboIndex(False, False))
            ' Each entry is given as display text, then the lower-case value, then an index from
            ' IncrementComboIndex(False, False). These calls must come after the
            ' IncrementComboIndex(True, True) call above. A further entry needs another call in
            ' the same form.
            SetComboBoxData(m_Instance.ComboBoxItems, "Remote", "remote", IncrementComboIndex(False, False))
            '' 
            m_Instance.ForceTextValueColorToSwitchColor = True
            m_Instance.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            m_Instance.SyntaxPosition = CurrentSyntaxPosition  '' Assign a new SyntaxPosition so that when assembling, the items will be distinguished correctly
            ' ReDim Preserve adds one element and keeps the items stored before it.
            ReDim Preserve .Item(Index)
            .Item(Index) = m_Instance
            '' For "Group" Item >>>>> 
            m_Instance = InitializeMyCommandItem()  '' Initialize the newly created instance  
            Index += 1  '' increment the counter to point to the 'next' item where the parameter of the form "Group" will be assigned. 
            CurrentSyntaxPosition += 1  '' This variable keeps track of the next available value of the SyntaxPosition member which is formed by this function 
            '' but must be unique for each command. Every command in netsh has a SyntaxPosition member that distinguishes it from others. 
            m_Instance.Index = Index '' Assign the index of this parameter inside the collection 
            m_Instance.DisplayName = "Group (P2P ID)"   '' Assign the rest of the values that make up the parameter 
            ' Every Group (P2P ID) item in these commands uses 46. Keep the same number on any new
            ' item of that kind.
            m_Instance.SharedValuesGroupIndex = 46
            m_Instance.InputControlType = InputControlTypeEnum.TextBox
            m_Instance.IsRequired = True
            m_Instance.AutoQuote = True
            m_Instance.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            m_Instance.SyntaxPosition = CurrentSyntaxPosition  '' Assign a new SyntaxPosition so that when assembling, the items will be distinguished correctly
            ReDim Preserve .Item(Index)
            .Item(Index) = m_Instance
            '' For "Cloud Name" Item >>>>> 
            m_Instance = InitializeMyCommandItem()  '' Initialize the newly created instance  
            Index += 1  '' increment the counter to point to the 'next' item where the parameter of the form "Cloud Name" will be assigned. 
            CurrentSyntaxPosition += 1  '' This variable keeps track of the next available value of the SyntaxPosition member which is formed by this function 
            '' but must be unique for each command. Every command in netsh has a SyntaxPosition member that distinguishes it from others. 
            m_Instance.Index = Index '' Assign the index of this parameter inside the collection 
            m_Instance.DisplayName = "Cloud Name"   '' Assign the rest of the values that make up the parameter 
            m_Instance.InputControlType = InputControlTypeEnum.TextBox
            m_Instance.AutoQuote = True
            m_Instance.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            m_Instance.SyntaxPosition = CurrentSyntaxPosition  '' Assign a new SyntaxPosition so that when assembling, the items will be distinguished correctly
            ReDim Preserve .Item(Index)
            .Item(Index) = m_Instance
            '' 
            '' For "Help" parameter Item >>>>> 
            '' 
            Dim nthComItem As MyCommandItem
            ' The help item is built with New instead of InitializeMyCommandItem, and it stays
            ' last after every parameter.
            nthComItem = New MyCommandItem
            Index += 1  '' The index of the help item will always be greater than the index of the last item in the collection by 1
            CurrentSyntaxPosition += 1
            nthComItem.Index = Index
            nthComItem.DisplayName = "Help"
            nthComItem.Switch = "?"
            nthComItem.ExecuteOnDBLClick = True
            nthComItem.PermanentBgColor = globalHelpItemBackgroundColoR_
            nthComItem.IsHelpItem = True
            nthComItem.SyntaxPosition = CurrentSyntaxPosition '' Assign a new SyntaxPosition so that when assembling, the items will be distinguished correctly
            ReDim Preserve .Item(Index)
            ' Four items leave Index at 3, so Count becomes 4.
            .Item(Index) = nthComItem
            '' 
            .Count = Index + 1  '' Update the total number of items in the collection of items of the current command 
        End With
    End Function
End Module
