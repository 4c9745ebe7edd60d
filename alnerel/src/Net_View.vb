' Builds the option list for Net View. It offers a /network:nw check box, a computer-name box, the
' Domain, Cache and all-shares choices, and help. The last three choices name one another in
' ExclusiveList and use background colors other than group 1.
Imports alnerel.Declarations
Module Net_View

    Function InitializeNetViewData() As MyCommandItemCollection

        With InitializeNetViewData
            ' A ReDim upper bound of 5 gives six slots, indices 0 to 5, matching Count = 6.
            .Count = 6
            ReDim .Item(5)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True ' This command has no next items
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Net view"


            With .Item(0)
                .Index = 0
                .DisplayName = "Network Netware"
                ' The value nw is fixed inside the switch rather than typed, which fits the
                ' CheckBox control type.
                .Switch = "/network:nw"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 4
            End With

            With .Item(1)
                .Index = 1
                .DisplayName = "Computer Name"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 5
            End With

            With .Item(2)
                .Index = 2
                .DisplayName = "Domain"
                .Switch = "/domain"
                .TextboxOnlySwitch = ":"
                ' Domain, Cache and Display all shares each list the other two switches, forming
                ' one symmetric group; Computer Name and /network:nw stay outside it.
                .ExclusiveList = "/cache-/all-"
                .InputControlType = InputControlTypeEnum.TextAndCheckBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                ' Domain uses the group 2 color while Cache and Display all shares use group 3, so
                ' the color groups do not line up with the ExclusiveList group.
                .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
                .SyntaxPosition = 6
            End With

            With .Item(3)
                .Index = 3
                .DisplayName = "Cache"
                .Switch = "/cache"
                .ExclusiveList = "/domain-/all-"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                .SyntaxPosition = 7
            End With

            With .Item(4)
                .Index = 4
                .DisplayName = "Display all shares"
                .Switch = "/all"
                .ExclusiveList = "/domain-/cache-"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                .SyntaxPosition = 8
            End With

            With .Item(5)
                .Index = 5
                .DisplayName = "Help"
                .Switch = "help"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 2
            End With

        End With

    End Function
End Module
