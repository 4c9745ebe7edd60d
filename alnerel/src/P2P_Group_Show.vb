Module P2P_Group_Show
    '' 
    ''netsh exec p2p group show 
    ''p2p> group> show
    ''     

    '' Adds the parameters of the command "netsh exec p2p group show " 
    Public Function InitializeNetshP2PGroupShowData() As MyCommandItemCollection
        InitializeNetshP2PGroupShowData = Nothing  '' Clear any previously assigned values
        With InitializeNetshP2PGroupShowData
            ' This level holds sub-commands, so ExtractDataOfSelectedItemOnly is True and
            ' IsEndOfBranch is not set.
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1
            '' 
            Dim Index As Integer = -1  '' Refers to the index of the current item in the collection
            '' This keeps track of the next available value of the SyntaxPosition member which is formed by this function
            '' but must be unique for every new netsh command branch. 
            '' The SyntaxPosition members of the newly formed netsh branch will start from this value.
            '' 
            globalNextSyntaxPosition_ += 1
            Dim CurrentSyntaxPosition As Integer = globalNextSyntaxPosition_
            '' 
            '' For the first sub-command, "HELP", make a primary item that defines its name
            '' 
            Index += 1
            globalNextSyntaxPosition_ = CurrentSyntaxPosition  '' Every sub-command of this branch starts from the same SyntaxPosition
            ReDim Preserve .Item(Index)
            .Item(Index).DisplayName = "Help"
            .Item(Index).SyntaxPosition = CurrentSyntaxPosition
            .Item(Index).Switch = "?"
            .Item(Index).Index = Index
            .Item(Index).ExecuteOnDBLClick = True
            '' 
            '' For the second sub-command, "ACL", make a primary item that defines its name
            '' 
            Index += 1
            globalNextSyntaxPosition_ = CurrentSyntaxPosition
            ReDim Preserve .Item(Index)
            .Item(Index).DisplayName = "ACL"
            .Item(Index).FullName = "Access Control List"
            .Item(Index).SyntaxPosition = CurrentSyntaxPosition
            .Item(Index).Switch = "acl"
            .Item(Index).Index = Index
            ' Building the ACL item builds its whole subtree, down to the identity, db and file
            ' lists.
            .Item(Index).SubCommandsCollection = InitializeNetshP2PGroupShowACLData()
            '' 
            '' For the third sub-command, "ADDRESS", make a primary item that defines its name
            '' 
            Index += 1
            globalNextSyntaxPosition_ = CurrentSyntaxPosition
            ReDim Preserve .Item(Index)
            .Item(Index).DisplayName = "Address"
            .Item(Index).FullName = "Participant Address"
            .Item(Index).SyntaxPosition = CurrentSyntaxPosition
            .Item(Index).Switch = "address"
            .Item(Index).Index = Index
            ' Each new item takes the next Index, so inserting one in the middle shifts the Index
            ' of every item after it.
            .Item(Index).SubCommandsCollection = InitializeNetshP2PGroupShowAddressData()
            '' 
            .Count = Index + 1  '' Update the total number of items in the collection of items of the current command 
        End With
    End Function
End Module
