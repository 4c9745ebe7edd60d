Module P2P_Group_Show_ACL_Identity
    '' 
    ''netsh exec p2p group show acl  identity
    ''p2p> group> show> acl> identity
    ''     

    '' Adds the parameters of the command "netsh exec p2p group show acl  identity" 
    Public Function InitializeNetshP2PGroupShowACLIdentityData() As MyCommandItemCollection
        InitializeNetshP2PGroupShowACLIdentityData = Nothing  '' Clear any previously assigned values
        With InitializeNetshP2PGroupShowACLIdentityData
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
            ' If the global was 60, it becomes 61, and the Identity item gets 62.
            Dim CurrentSyntaxPosition As Integer = globalNextSyntaxPosition_
            '' 
            '' For IDENTITY Item >>>>> 
            '' 
            netCOMItem = InitializeMyCommandItem()  '' Initialize the newly created instance  
            Index += 1  '' increment the counter to point to the 'next' item where the parameter of the form "Identity (P2P ID)" will be assigned. 
            CurrentSyntaxPosition += 1  '' This variable keeps track of the next available value of the SyntaxPosition member which is formed by this function 
            '' but must be unique for each command. Every command in netsh has a SyntaxPosition member that distinguishes it from others. 
            netCOMItem.Index = Index '' Assign the index of this command item inside the innermost collection 
            netCOMItem.DisplayName = "Identity (P2P ID)"  '' Assign the rest of the values that make up the parameter 
            ' 45 matches every other Identity (P2P ID) item in these commands. Keep the same
            ' number if the item is copied.
            netCOMItem.SharedValuesGroupIndex = 45
            netCOMItem.InputControlType = InputControlTypeEnum.TextBox
            netCOMItem.IsRequired = True
            netCOMItem.AutoQuote = True
            netCOMItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            netCOMItem.SyntaxPosition = CurrentSyntaxPosition  '' Assign a new SyntaxPosition so that when assembling, the items will be distinguished correctly
            ReDim Preserve .Item(Index)
            ' One item leaves Index at 0, so Count becomes 1.
            .Item(Index) = netCOMItem
            '' 
            .Count = Index + 1  '' Update the total number of items in the collection of items of the current command 
        End With
    End Function
End Module
