Module P2P_Group_Show_Address
    '' 
    ''netsh exec p2p group show address 
    ''p2p> group> show> address
    ''     

    '' Adds the parameters of the command "netsh exec p2p group show address " 
    Public Function InitializeNetshP2PGroupShowAddressData() As MyCommandItemCollection
        InitializeNetshP2PGroupShowAddressData = Nothing  '' Clear any previously assigned values
        With InitializeNetshP2PGroupShowAddressData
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
            ' If the global was 70, it becomes 71, and Group, Cloud Name and Help get 72, 73 and
            ' 74.
            Dim CurrentSyntaxPosition As Integer = globalNextSyntaxPosition_
            '' 
            '' For "Group" Item >>>>> 
            '' 
            m_Instance = InitializeMyCommandItem()  '' Initialize the newly created instance  
            Index += 1  '' increment the counter to point to the 'next' item where the parameter of the form "Group" will be assigned. 
            CurrentSyntaxPosition += 1  '' This variable keeps track of the next available value of the SyntaxPosition member which is formed by this function 
            '' but must be unique for each command. Every command in netsh has a SyntaxPosition member that distinguishes it from others. 
            m_Instance.Index = Index '' Assign the index of this parameter inside the collection 
            m_Instance.DisplayName = "Group (P2P ID)"   '' Assign the rest of the values that make up the parameter 
            ' Group uses 46, like every Group (P2P ID) item in these commands, and it is required.
            m_Instance.SharedValuesGroupIndex = 46
            m_Instance.InputControlType = InputControlTypeEnum.TextBox
            m_Instance.IsRequired = True
            m_Instance.AutoQuote = True
            m_Instance.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            m_Instance.SyntaxPosition = CurrentSyntaxPosition  '' Assign a new SyntaxPosition so that when assembling, the items will be distinguished correctly
            ' ReDim Preserve grows the array by one and keeps the items already stored.
            ReDim Preserve .Item(Index)
            .Item(Index) = m_Instance
            '' For "Cloud Name" Item >>>>> 
            m_Instance = InitializeMyCommandItem()  '' Initialize the newly created instance  
            Index += 1  '' increment the counter to point to the 'next' item where the parameter of the form "Cloud Name" will be assigned. 
            CurrentSyntaxPosition += 1  '' This variable keeps track of the next available value of the SyntaxPosition member which is formed by this function 
            '' but must be unique for each command. Every command in netsh has a SyntaxPosition member that distinguishes it from others. 
            m_Instance.Index = Index '' Assign the index of this parameter inside the collection 
            m_Instance.DisplayName = "Cloud Name"   '' Assign the rest of the values that make up the parameter 
            ' Cloud Name uses 47 and is optional.
            m_Instance.SharedValuesGroupIndex = 47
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
