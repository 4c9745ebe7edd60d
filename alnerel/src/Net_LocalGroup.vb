''' <summary>
''' Builds the option list for the Net LocalGroup command, with the same seven entries, positions
''' and exclusive pair as the Net Group list. It keeps no Static cache, so each call refills a new
''' collection.
''' </summary>
Module Net_LocalGroup
    Public Function InitializeNetLocalGroupData() As MyCommandItemCollection
        With InitializeNetLocalGroupData
            .Count = 7
            ReDim .Item(6)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Net LocalGroup"
            With .Item(0)
                .Index = 0
                .DisplayName = "Group Name"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 4
            End With
            ' Names here open the users browse dialog and are not auto-quoted.
            With .Item(1)
                .Index = 1
                .DisplayName = "User/Group Name(s)"
                .InputControlType = InputControlTypeEnum.TextBox
                .BrowseDialogType = BrowseDialogTypeStruct.Users
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 5
            End With
            With .Item(2)
                .Index = 2
                .DisplayName = "Comment"
                .Switch = "/comment:"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With
            ' Add and Delete list each other's switch plus a hyphen, and their positions 6 and 8
            ' wrap the comment's 7.
            With .Item(3)
                .Index = 3
                .DisplayName = "Add"
                .Switch = "/add"
                .ExclusiveList = "/delete-"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
                .SyntaxPosition = 6
            End With
            With .Item(4)
                .Index = 4
                .DisplayName = "Delete"
                .Switch = "/delete"
                .ExclusiveList = "/add-"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
                .SyntaxPosition = 8
            End With
            With .Item(5)
                .Index = 5
                .DisplayName = "Domain"
                .Switch = "/domain"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                .SyntaxPosition = 9
            End With
            ' Help at position 2 comes before every option.
            With .Item(6)
                .Index = 6
                .DisplayName = "Help"
                .Switch = "help"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 2
            End With
        End With ' InitializeNetLocalGroupData
    End Function
End Module
