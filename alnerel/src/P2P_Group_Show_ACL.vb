Module P2P_Group_Show_ACL
    '' 
    ''netsh exec p2p group show acl 
    ''p2p> group> show> acl
    ''     

    '' Adds the parameters of the command "netsh exec p2p group show acl " 
    Public Function InitializeNetshP2PGroupShowACLData() As MyCommandItemCollection
        InitializeNetshP2PGroupShowACLData = Nothing  '' Clear any previously assigned values
        With InitializeNetshP2PGroupShowACLData
            ' This level holds sub-commands, not parameters. ExtractDataOfSelectedItemOnly is True
            ' here, and IsEndOfBranch is not set.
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
            '' For the first sub-command, "IDENTITY", make a primary item that defines its name
            '' 
            Index += 1
            globalNextSyntaxPosition_ = CurrentSyntaxPosition  '' Every sub-command of this branch starts from the same SyntaxPosition
            ReDim Preserve .Item(Index)
            .Item(Index).DisplayName = "Identity"
            .Item(Index).SyntaxPosition = CurrentSyntaxPosition
            .Item(Index).Switch = "identity"
            .Item(Index).Index = Index
            ' The child collection is built during this call, so creating this level builds its
            ' whole subtree.
            .Item(Index).SubCommandsCollection = InitializeNetshP2PGroupShowACLIdentityData()
            '' 
            '' For the second sub-command, "DB", make a primary item that defines its name
            '' 
            Index += 1
            globalNextSyntaxPosition_ = CurrentSyntaxPosition
            ReDim Preserve .Item(Index)
            .Item(Index).DisplayName = "DB"
            .Item(Index).FullName = "Database"
            .Item(Index).SyntaxPosition = CurrentSyntaxPosition
            .Item(Index).Switch = "db"
            .Item(Index).Index = Index
            .Item(Index).SubCommandsCollection = InitializeNetshP2PGroupShowACLDBData()
            '' 
            '' For the third sub-command, "FILE", make a primary item that defines its name
            '' 
            Index += 1
            globalNextSyntaxPosition_ = CurrentSyntaxPosition
            ReDim Preserve .Item(Index)
            .Item(Index).DisplayName = "File"
            .Item(Index).SyntaxPosition = CurrentSyntaxPosition
            .Item(Index).Switch = "file"
            .Item(Index).Index = Index
            .Item(Index).SubCommandsCollection = InitializeNetshP2PGroupShowACLFileData()
            '' 
            '' For the fourth sub-command, "HELP", make a primary item that defines its name
            '' 
            Index += 1
            globalNextSyntaxPosition_ = CurrentSyntaxPosition
            ReDim Preserve .Item(Index)
            .Item(Index).DisplayName = "Help"
            .Item(Index).SyntaxPosition = CurrentSyntaxPosition
            .Item(Index).Switch = "?"
            .Item(Index).Index = Index
            ' Help gets no child collection. It is the last sub-command of this level.
            .Item(Index).ExecuteOnDBLClick = True
            '' 
            .Count = Index + 1  '' Update the total number of items in the collection of items of the current command 
        End With
    End Function
End Module
