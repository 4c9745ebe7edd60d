Module P2P_Group_Show_ACL_File
    '' 
    ''netsh exec p2p group show acl  file
    ''p2p> group> show> acl> file
    ''     

    '' Adds the parameters of the command "netsh exec p2p group show acl  file" 
    Public Function InitializeNetshP2PGroupShowACLFileData() As MyCommandItemCollection
        InitializeNetshP2PGroupShowACLFileData = Nothing  '' Clear any previously assigned values
        With InitializeNetshP2PGroupShowACLFileData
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
            ' If the global was 50, it becomes 51, and the File path item gets 52.
            Dim CurrentSyntaxPosition As Integer = globalNextSyntaxPosition_
            '' 
            '' For "File path" Item >>>>> 
            '' 
            netCOMItem = InitializeMyCommandItem()  '' Initialize the newly created instance  
            Index += 1  '' increment the counter to point to the 'next' item where the parameter of the form "File path" will be assigned. 
            CurrentSyntaxPosition += 1  '' This variable keeps track of the next available value of the SyntaxPosition member which is formed by this function 
            '' but must be unique for each command. Every command in netsh has a SyntaxPosition member that distinguishes it from others. 
            netCOMItem.Index = Index '' Assign the index of this command item inside the innermost collection 
            netCOMItem.DisplayName = "File path"
            netCOMItem.InputControlType = InputControlTypeEnum.TextBox
            ' The path is entered in a text box with a FileOpen browse dialog. It is the only
            ' item, and it is required.
            netCOMItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
            netCOMItem.IsRequired = True
            netCOMItem.AutoQuote = True
            netCOMItem.ForceTextValueColorToSwitchColor = True
            netCOMItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            netCOMItem.SyntaxPosition = CurrentSyntaxPosition  '' Assign a new SyntaxPosition so that when assembling, the items will be distinguished correctly
            ' One item leaves Index at 0, so Count becomes 1.
            ReDim Preserve .Item(Index)
            .Item(Index) = netCOMItem
            '' 
            .Count = Index + 1  '' Update the total number of items in the collection of items of the current command 
        End With
    End Function
End Module
