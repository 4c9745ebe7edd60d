Friend Module ADCommandsNet
    Function InitializeADCommandsNetData() As MyCommandItemCollection
        Dim MyCommandItemCollection As MyCommandItemCollection

        ' Oversized buffer of 26 slots (upper bound 25), trimmed to the used size at the end; no
        ' more than 26 entries fit before that trim.
        ReDim MyCommandItemCollection.Item(25)

        MyCommandItemCollection.ExtractDataOfSelectedItemOnly = True 'We want to extract only the data of the selected subcommand
        ' If You've say false, then you are telling this class (before extracting switches), 
        ' that the first commandItem as well as its sub-commands will be in 'CommandItem.item(),
        ' so don't forget to cullect all those
        MyCommandItemCollection.CurrentlySelectedItemIndex = -1   'initialize the Selected item.Note:Use item(0) if want default sub-command first item, -1 otherwise (no default subcommand)


        Dim CommandItem As MyCommandItem
        Dim behindTheScene As Integer = -1 ' means that the next index of commandItem array will be 0
        CommandItem = InitializeMyCommandItem()

        ' Incremented before each entry, so Index runs 0, 1, 2, 3 and always matches the slot the
        ' entry is stored in.
        behindTheScene += 1
        With CommandItem
            .Index = behindTheScene
            .DisplayName = "Accounts"
            .Switch = "accounts"
            .Description = "Update the user accounts database and modify password and logon requirements for all accounts"
            .ExecuteOnDBLClick = True
            .SubCommandsCollection = InitializeNetAccountsData()
            ' All four entries share SyntaxPosition 2. Only the selected one is extracted, so they
            ' never appear together.
            .SyntaxPosition = 2
        End With

        MyCommandItemCollection.Item(CommandItem.Index) = CommandItem

        CommandItem = InitializeMyCommandItem()
        behindTheScene += 1
        With CommandItem
            .Index = behindTheScene
            .DisplayName = "Computer"
            .Switch = "computer"
            .Description = "Add or delete computers from a domain database"
            .SubCommandsCollection = InitializeNetComputerData()
            .SyntaxPosition = 2
        End With

        MyCommandItemCollection.Item(CommandItem.Index) = CommandItem

        CommandItem = InitializeMyCommandItem()
        behindTheScene += 1
        With CommandItem
            .Index = behindTheScene
            .DisplayName = "Group"
            .Switch = "group"
            .Description = "Add, display, or modify global groups in domains"
            .ExecuteOnDBLClick = True
            .SubCommandsCollection = InitializeNetGroupData()
            .SyntaxPosition = 2
        End With
        MyCommandItemCollection.Item(CommandItem.Index) = CommandItem

        CommandItem = InitializeMyCommandItem()
        behindTheScene += 1
        With CommandItem
            .Index = behindTheScene
            .DisplayName = "User"
            .Switch = "user"
            .Description = "Add or modify user accounts, or display user account information"
            .ExecuteOnDBLClick = True
            .SubCommandsCollection = InitializeNetUserData()
            .SyntaxPosition = 2
        End With
        MyCommandItemCollection.Item(CommandItem.Index) = CommandItem
        ' ReDim Preserve keeps slots 0 to behindTheScene and drops the rest. With four entries,
        ' behindTheScene is 3, giving Item(3) and Count 4.
        ReDim Preserve MyCommandItemCollection.Item(behindTheScene)
        MyCommandItemCollection.Count = behindTheScene + 1
        Return MyCommandItemCollection

    End Function

End Module
