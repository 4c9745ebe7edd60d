''' <summary>
''' Builds the option list for the Net Group command: group name, user names, comment, add and
''' delete checkboxes, a domain checkbox and help. Static locals keep the first finished collection
''' for later calls. Item order and SyntaxPosition differ, so positions, not indexes, are what set
''' an entry's place.
''' </summary>
Module Net_Group
    Public Function InitializeNetGroupData() As MyCommandItemCollection
        Static hasInitialized As Boolean = False
        Static InitializeNetGroupDataResult As MyCommandItemCollection
        If Not hasInitialized Then
            With InitializeNetGroupData
                .Count = 7
                ReDim .Item(6)
                .ExtractDataOfSelectedItemOnly = False
                .IsEndOfBranch = True
                .CurrentlySelectedItemIndex = -1
                .ParentName = "Net Group"
                With .Item(0)
                    .Index = 0
                    .DisplayName = "Group Name"
                    .InputControlType = InputControlTypeEnum.TextBox
                    .AutoQuote = True
                    .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                    .SyntaxPosition = 4
                End With
                ' User names open a users browse dialog and are not auto-quoted, unlike the group
                ' name.
                With .Item(1)
                    .Index = 1
                    .DisplayName = "User Name(s)"
                    .BrowseDialogType = BrowseDialogTypeStruct.Users
                    .InputControlType = InputControlTypeEnum.TextBox
                    .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                    .SyntaxPosition = 5
                End With
                ' Comment is item 2 but takes position 7, after Add at 6; positions run 4, 5, 7,
                ' 6, 8, 9, 2 by index.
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
                ' Add and Delete each name the other's switch with a trailing hyphen in
                ' ExclusiveList, so the pairing is symmetric; a new exclusive option needs an
                ' entry on both sides.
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
                ' Domain uses color group 3 and takes the last position, 9.
                With .Item(5)
                    .Index = 5
                    .DisplayName = "Domain"
                    .Switch = "/domain"
                    .InputControlType = InputControlTypeEnum.CheckBox
                    .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                    .SyntaxPosition = 9
                End With
                With .Item(6)
                    .Index = 6
                    .DisplayName = "Help"
                    .Switch = "help"
                    .ExecuteOnDBLClick = True
                    .PermanentBgColor = globalHelpItemBackgroundColoR_
                    .IsHelpItem = True
                    .SyntaxPosition = 2
                End With
            End With ' InitializeNetGroupData
            hasInitialized = True
            InitializeNetGroupDataResult = InitializeNetGroupData
        End If
        InitializeNetGroupData = InitializeNetGroupDataResult
    End Function
End Module
