Module P2P_Group_Show_ACL_DB
    '' 
    ''netsh exec p2p group show acl db
    ''p2p> group> show> acl> db
    ''     

    '' Adds the parameters of the command "netsh exec p2p group show acl db" 
    Public Function InitializeNetshP2PGroupShowACLDBData() As MyCommandItemCollection
        InitializeNetshP2PGroupShowACLDBData = Nothing  '' Clear any previously assigned values
        With InitializeNetshP2PGroupShowACLDBData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 means nothing is selected, since indexes start at 0.
            .CurrentlySelectedItemIndex = -1
            '' 
            Dim netCOMItem As MyCommandItem
            netCOMItem = New MyCommandItem
            Dim Index As Integer = -1  '' Refers to the index of the current item in the collection
            '' This keeps track of the next available value of the SyntaxPosition member which is formed by this function
            '' but must be unique for every new netsh command branch. 
            '' The SyntaxPosition members of the newly formed netsh branch will start from this value.
            '' 
            globalNextSyntaxPosition_ += 1
            ' If the global was 30 before the call, it becomes 31, and the two items get 32 and
            ' 33.
            Dim CurrentSyntaxPosition As Integer = globalNextSyntaxPosition_
            '' 
            '' For "Identity (P2P ID)" Item >>>>> 
            '' 
            netCOMItem = InitializeMyCommandItem()  '' Initialize the newly created instance  
            Index += 1  '' increment the counter to point to the 'next' item where the parameter of the form "Identity (P2P ID)" will be assigned. 
            CurrentSyntaxPosition += 1  '' This variable keeps track of the next available value of the SyntaxPosition member which is formed by this function 
            '' but must be unique for each command. Every command in netsh has a SyntaxPosition member that distinguishes it from others. 
            netCOMItem.Index = Index '' Assign the index of this command item inside the innermost collection 
            netCOMItem.DisplayName = "Identity (P2P ID)"  '' Assign the rest of the values that make up the parameter 
            ' 45 is used for every Identity (P2P ID) item and 46 for every Group (P2P ID) item in
            ' these commands. Both items here are required.
            netCOMItem.SharedValuesGroupIndex = 45
            netCOMItem.InputControlType = InputControlTypeEnum.TextBox
            netCOMItem.IsRequired = True
            netCOMItem.AutoQuote = True
            netCOMItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            netCOMItem.SyntaxPosition = CurrentSyntaxPosition  '' Assign a new SyntaxPosition so that when assembling, the items will be distinguished correctly
            ' ReDim Preserve adds one slot and keeps the items already stored.
            ReDim Preserve .Item(Index)
            .Item(Index) = netCOMItem
            '' For "Group (P2P ID)" Item >>>>> 
            netCOMItem = InitializeMyCommandItem()  '' Initialize the newly created instance  
            Index += 1  '' increment the counter to point to the 'next' item where the parameter of the form "Group (P2P ID)" will be assigned. 
            CurrentSyntaxPosition += 1  '' This variable keeps track of the next available value of the SyntaxPosition member which is formed by this function 
            '' but must be unique for each command. Every command in netsh has a SyntaxPosition member that distinguishes it from others. 
            netCOMItem.Index = Index '' Assign the index of this command item inside the innermost collection 
            netCOMItem.DisplayName = "Group (P2P ID)"  '' Assign the rest of the values that make up the parameter 
            netCOMItem.SharedValuesGroupIndex = 46
            netCOMItem.InputControlType = InputControlTypeEnum.TextBox
            netCOMItem.IsRequired = True
            netCOMItem.AutoQuote = True
            netCOMItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            netCOMItem.SyntaxPosition = CurrentSyntaxPosition  '' Assign a new SyntaxPosition so that when assembling, the items will be distinguished correctly
            ReDim Preserve .Item(Index)
            ' Two items leave Index at 1, so Count becomes 2.
            .Item(Index) = netCOMItem
            '' 
            .Count = Index + 1  '' Update the total number of items in the collection of items of the current command 
        End With
    End Function
End Module
