Module P2P_Group_GPing
    '' 
    ''netsh exec p2p group gping 
    ''p2p> group> gping
    ''     

    '' Adds the parameters of the command "netsh exec p2p group gping " 
    Public Function InitializeNetshP2PGroupGPingData() As MyCommandItemCollection
        ' The result starts from Nothing. Every member the tree reads is set below, and items are
        ' added one at a time.
        InitializeNetshP2PGroupGPingData = Nothing  '' Clear any previously assigned values
        With InitializeNetshP2PGroupGPingData
            Dim m_Instance As MyCommandItem '' Create a new instance of the MyCommandItem type
            m_Instance = New MyCommandItem
            ' Parameter lists like this one set this to False and IsEndOfBranch to True. The
            ' levels that hold sub-commands set ExtractDataOfSelectedItemOnly to True and leave
            ' IsEndOfBranch unset.
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 means no item is selected yet, because real indexes start at 0.
            .CurrentlySelectedItemIndex = -1
            '' 
            Dim Index As Integer = -1  '' Refers to the index of the current item in the collection
            '' This keeps track of the next available value of the SyntaxPosition member which is formed by this function
            '' but must be unique for every new netsh command branch. 
            '' The SyntaxPosition members of the newly formed netsh branch will start from this value.
            '' 
            globalNextSyntaxPosition_ += 1
            ' The global counter moves by only one per call, and the items below count on from
            ' this local copy. If the global was 9, it becomes 10, and the address, port and help
            ' items get 11, 12 and 13.
            Dim CurrentSyntaxPosition As Integer = globalNextSyntaxPosition_
            '' 
            '' For "IPv6 Address" Item >>>>> 
            '' 
            m_Instance = InitializeMyCommandItem()  '' Initialize the newly created instance  
            Index += 1  '' increment the counter to point to the 'next' item where the parameter of the form "IPv6 Address" will be assigned. 
            CurrentSyntaxPosition += 1  '' This variable keeps track of the next available value of the SyntaxPosition member which is formed by this function 
            '' but must be unique for each command. Every command in netsh has a SyntaxPosition member that distinguishes it from others. 
            m_Instance.Index = Index '' Assign the index of this parameter inside the collection 
            m_Instance.DisplayName = "IPv6 Address"   '' Assign the rest of the values that make up the parameter 
            m_Instance.InputControlType = InputControlTypeEnum.TextBox
            m_Instance.AutoQuote = True
            m_Instance.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            m_Instance.SyntaxPosition = CurrentSyntaxPosition  '' Assign a new SyntaxPosition so that when assembling, the items will be distinguished correctly
            ' ReDim Preserve grows the array to Index + 1 elements and keeps the items already
            ' stored.
            ReDim Preserve .Item(Index)
            .Item(Index) = m_Instance
            '' For "Port" Item >>>>> 
            m_Instance = InitializeMyCommandItem()  '' Initialize the newly created instance  
            Index += 1  '' increment the counter to point to the 'next' item where the parameter of the form "Port" will be assigned. 
            CurrentSyntaxPosition += 1  '' This variable keeps track of the next available value of the SyntaxPosition member which is formed by this function 
            '' but must be unique for each command. Every command in netsh has a SyntaxPosition member that distinguishes it from others. 
            m_Instance.Index = Index '' Assign the index of this parameter inside the collection 
            m_Instance.DisplayName = "Port"   '' Assign the rest of the values that make up the parameter 
            m_Instance.Switch = ":"
            m_Instance.InputControlType = InputControlTypeEnum.TextBox
            m_Instance.IsRequired = True
            m_Instance.AutoQuote = True
            ' Port has the ":" switch and both Concatenate flags set, so it relies on the text
            ' before it. Keep it directly after the IPv6 Address item.
            m_Instance.ConcatenateTextValueToPrevText = True
            m_Instance.ConcatenateSwitchToPrevText = True
            m_Instance.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            m_Instance.SyntaxPosition = CurrentSyntaxPosition  '' Assign a new SyntaxPosition so that when assembling, the items will be distinguished correctly
            ReDim Preserve .Item(Index)
            .Item(Index) = m_Instance
            '' 
            '' For "Help" parameter Item >>>>> 
            '' 
            Dim nthComItem As MyCommandItem
            ' The help item is made with New rather than InitializeMyCommandItem, and it must stay
            ' the last item.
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
            ' With three items, Index ends at 2, so Count becomes 3 and matches the array length.
            .Item(Index) = nthComItem
            '' 
            .Count = Index + 1  '' Update the total number of items in the collection of items of the current command 
        End With
    End Function
End Module
