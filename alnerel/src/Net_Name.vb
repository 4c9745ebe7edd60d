''' <summary>
''' Builds the option list for the Net Name command: a quoted name, an exclusive add and delete pair
''' of checkboxes, and help, rebuilt on every call.
''' </summary>
Module Net_Name
    Public Function InitializeNetNameData() As MyCommandItemCollection
        With InitializeNetNameData
            .Count = 4
            ReDim .Item(3)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Net Name"
            With .Item(0)
                .Index = 0
                .DisplayName = "Name"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 4
            End With
            ' Add and Delete sit at positions 5 and 6 here, right after the name, and each names
            ' the other in ExclusiveList.
            With .Item(1)
                .Index = 1
                .DisplayName = "Add"
                .Switch = "/add"
                .ExclusiveList = "/delete-"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
                .SyntaxPosition = 5
            End With
            With .Item(2)
                .Index = 2
                .DisplayName = "Delete"
                .Switch = "/delete"
                .ExclusiveList = "/add-"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
                .SyntaxPosition = 6
            End With
            With .Item(3)
                .Index = 3
                .DisplayName = "Help"
                .Switch = "help"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 2
            End With
        End With ' InitializeNetNameData
    End Function
End Module
