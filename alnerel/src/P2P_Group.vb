Module P2P_Group
    '' 
    ''netsh exec p2p group 
    ''p2p> group
    ''     

    '' Adds the parameters of the command "netsh exec p2p group " 
    Public Function InitializeNetshP2PGroupData() As MyCommandItemCollection
        InitializeNetshP2PGroupData = Nothing  '' Clear any previously assigned values
        With InitializeNetshP2PGroupData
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
            '' For the first sub-command, "DATABASE", make a primary item that defines its name
            '' 
            Index += 1
            globalNextSyntaxPosition_ = CurrentSyntaxPosition  '' Every sub-command of this branch starts from the same SyntaxPosition
            ReDim Preserve .Item(Index)
            .Item(Index).DisplayName = "Database"
            .Item(Index).SyntaxPosition = CurrentSyntaxPosition
            .Item(Index).Switch = "database"
            .Item(Index).Index = Index
            ' The child collections are built inside this call, so one call builds the whole group
            ' tree and moves the global counter as it goes.
            .Item(Index).SubCommandsCollection = InitializeNetshP2PGroupDatabaseData()
            '' 
            '' For the second sub-command, "DUMP", make a primary item that defines its name
            '' 
            Index += 1
            globalNextSyntaxPosition_ = CurrentSyntaxPosition
            ReDim Preserve .Item(Index)
            .Item(Index).DisplayName = "Dump"
            .Item(Index).FullName = "Display configuration script"
            .Item(Index).SyntaxPosition = CurrentSyntaxPosition
            .Item(Index).Switch = "dump"
            .Item(Index).Index = Index
            .Item(Index).ExecuteOnDBLClick = True  '' No other sub-commands are defined for this command, so execute it.
            '' 
            '' For the third sub-command, "GPING", make a primary item that defines its name
            '' 
            Index += 1
            globalNextSyntaxPosition_ = CurrentSyntaxPosition
            ReDim Preserve .Item(Index)
            .Item(Index).DisplayName = "Group ping"
            .Item(Index).FullName = "Group Ping"
            .Item(Index).SyntaxPosition = CurrentSyntaxPosition
            .Item(Index).Switch = "gping"
            .Item(Index).Index = Index
            .Item(Index).SubCommandsCollection = InitializeNetshP2PGroupGPingData()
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
            ' Help has no child collection, like Dump above.
            .Item(Index).ExecuteOnDBLClick = True
            '' 
            '' For the fifth sub-command, "RESOLVE", make a primary item that defines its name
            '' 
            Index += 1
            globalNextSyntaxPosition_ = CurrentSyntaxPosition
            ReDim Preserve .Item(Index)
            .Item(Index).DisplayName = "Resolve"
            .Item(Index).FullName = "Resolve a Participant"
            .Item(Index).SyntaxPosition = CurrentSyntaxPosition
            .Item(Index).Switch = "resolve"
            .Item(Index).Index = Index
            .Item(Index).SubCommandsCollection = InitializeNetshP2PGroupResolveData()
            '' 
            '' For the sixth sub-command, "SHOW", make a primary item that defines its name
            '' 
            Index += 1
            globalNextSyntaxPosition_ = CurrentSyntaxPosition
            ReDim Preserve .Item(Index)
            .Item(Index).DisplayName = "Show"
            .Item(Index).FullName = "Display Information"
            .Item(Index).SyntaxPosition = CurrentSyntaxPosition
            .Item(Index).Switch = "show"
            .Item(Index).Index = Index
            .Item(Index).SubCommandsCollection = InitializeNetshP2PGroupShowData()
            '' 
            .Count = Index + 1  '' Update the total number of items in the collection of items of the current command 
        End With
    End Function
End Module
