Module P2P_IDManager_Delete_Group
    '' 
    ''netsh exec p2p peeridmgr delete group 
    ''p2p> peeridmgr> delete> group
    ''     

    '' Adds the parameters of the command "netsh exec p2p peeridmgr delete group " 
    Public Function InitializeNetshP2PIDManagerDeleteGroupData() As MyCommandItemCollection
        InitializeNetshP2PIDManagerDeleteGroupData = Nothing  '' Clear any previously assigned values
        With InitializeNetshP2PIDManagerDeleteGroupData
            Dim m_Instance As MyCommandItem '' Create a new instance of the MyCommandItem type
            m_Instance = New MyCommandItem
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 means nothing is selected, since indexes start at 0.
            .CurrentlySelectedItemIndex = -1
            '' 
            Dim Index As Integer = -1  '' Refers to the index of the current item in the collection
            '' This keeps track of the next available value of the SyntaxPosition member which is formed by this function
            '' but must be unique for every new netsh command branch. 
            '' The SyntaxPosition members of the newly formed netsh branch will start from this value.
            '' 
            globalNextSyntaxPosition_ += 1
            ' If the global was 80, it becomes 81, and Identity, Group and Help get 82, 83 and 84.
            Dim CurrentSyntaxPosition As Integer = globalNextSyntaxPosition_
            '' 
            '' For "Identity (P2P ID)" Item >>>>> 
            '' 
            m_Instance = InitializeMyCommandItem()  '' Initialize the newly created instance  
            Index += 1  '' increment the counter to point to the 'next' item where the parameter of the form "Identity (P2P ID)" will be assigned. 
            CurrentSyntaxPosition += 1  '' This variable keeps track of the next available value of the SyntaxPosition member which is formed by this function 
            '' but must be unique for each command. Every command in netsh has a SyntaxPosition member that distinguishes it from others. 
            m_Instance.Index = Index '' Assign the index of this parameter inside the collection 
            m_Instance.DisplayName = "Identity (P2P ID)"   '' Assign the rest of the values that make up the parameter 
            ' 45 is used for every Identity (P2P ID) item and 46 for every Group (P2P ID) item in
            ' these commands.
            m_Instance.SharedValuesGroupIndex = 45
            m_Instance.InputControlType = InputControlTypeEnum.TextBox
            m_Instance.IsRequired = True
            m_Instance.AutoQuote = True
            m_Instance.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            m_Instance.SyntaxPosition = CurrentSyntaxPosition  '' Assign a new SyntaxPosition so that when assembling, the items will be distinguished correctly
            ReDim Preserve .Item(Index)
            .Item(Index) = m_Instance
            '' For "Group (P2P ID)" Item >>>>> 
            m_Instance = InitializeMyCommandItem()  '' Initialize the newly created instance  
            Index += 1  '' increment the counter to point to the 'next' item where the parameter of the form "Group (P2P ID)" will be assigned. 
            CurrentSyntaxPosition += 1  '' This variable keeps track of the next available value of the SyntaxPosition member which is formed by this function 
            '' but must be unique for each command. Every command in netsh has a SyntaxPosition member that distinguishes it from others. 
            m_Instance.Index = Index '' Assign the index of this parameter inside the collection 
            m_Instance.DisplayName = "Group (P2P ID)"   '' Assign the rest of the values that make up the parameter 
            m_Instance.SharedValuesGroupIndex = 46
            ' Here Group is a required combo box with a fixed list, unlike the Group (P2P ID) text
            ' boxes in the other commands.
            m_Instance.InputControlType = InputControlTypeEnum.ComboBox
            m_Instance.IsRequired = True
            m_Instance.AutoQuote = True
            '' 
            '' For combo boxes... numbers that refer to the total number of combo items are required.
            m_Instance.ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
            ' Count must equal the array length. Bound 1 above gives two entries, indexes 0 and 1,
            ' so a new entry means raising both.
            m_Instance.ComboBoxItems.Count = 2 '' The combo box has only 2 items
            IncrementComboIndex(True, True)
            ' Two entries take four index calls. Each DisplayName line and the Switch line after
            ' it belong to one entry, so keep them paired in this order.
            m_Instance.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "All Groups"
            m_Instance.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "all"
            m_Instance.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Expired Groups"
            m_Instance.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "expired"
            '' 
            m_Instance.ForceTextValueColorToSwitchColor = True
            m_Instance.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            m_Instance.SyntaxPosition = CurrentSyntaxPosition  '' Assign a new SyntaxPosition so that when assembling, the items will be distinguished correctly
            ReDim Preserve .Item(Index)
            .Item(Index) = m_Instance
            '' 
            '' For "Help" parameter Item >>>>> 
            '' 
            Dim nthComItem As MyCommandItem
            ' The help item is built with New instead of InitializeMyCommandItem, and it must stay
            ' last.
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
            ' Three items leave Index at 2, so Count becomes 3.
            .Item(Index) = nthComItem
            '' 
            .Count = Index + 1  '' Update the total number of items in the collection of items of the current command 
        End With
    End Function
End Module
