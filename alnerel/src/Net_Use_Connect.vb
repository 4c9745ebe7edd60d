' Builds the leaf options for connecting or disconnecting a network resource: a device name, a
' share path or an HTTP server, a password, a user name, credential and smart-card check boxes,
' delete, persistence and help. InitializeNetUseData stores the result as the subcommands of its
' first entry. Two ExclusiveList pairs tie the share path to the HTTP server and Delete to
' Persistent.
Imports alnerel.Declarations
Module Net_Use_Connect

    Function InitializeNetUseConnectData() As MyCommandItemCollection

        With InitializeNetUseConnectData
            ' Count 10 with a ReDim upper bound of 9 gives slots 0 to 9, so both numbers must grow
            ' together when an option is added.
            .Count = 10
            ReDim .Item(9)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True 'This command has no next options
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Net use"

            With .Item(0)
                .Index = 0
                .DisplayName = "Device Name"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 4
            End With

            With .Item(1)
                .Index = 1
                .DisplayName = "Computer Name\Share\Volume"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                ' Names its partner by DisplayName because HTTP Server has no Switch; item 2 names
                ' this item back in the same way.
                .ExclusiveList = "-HTTP Server-"
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 5
            End With

            With .Item(2)
                .Index = 2
                .DisplayName = "HTTP Server"
                .ExclusiveList = "-Computer Name\Share\Volume-"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 6
            End With

            With .Item(3)
                .Index = 3
                .DisplayName = "Password"
                .IsPassword = True
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With

            With .Item(4)
                .Index = 4
                .DisplayName = "User Name"
                ' The colon is part of Switch itself here, with ConcatenateTextValueToPrevText
                ' True, rather than held in a separate TextboxOnlySwitch as in the Domain items.
                .Switch = "/user:"
                .BrowseDialogType = BrowseDialogTypeStruct.Users
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 8
            End With


            With .Item(5)
                .Index = 5
                .DisplayName = "Save Credentials"
                .Switch = "/savecred"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                ' SyntaxPosition breaks index order here: Save Credentials (index 5) has 10 while
                ' Smart Card (index 6) has 9. The two numbers therefore cannot be used
                ' interchangeably with Index.
                .SyntaxPosition = 10
            End With


            With .Item(6)
                .Index = 6
                .DisplayName = "Smart Card"
                .Switch = "/smartcard"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 9
            End With


            With .Item(7)
                .Index = 7
                .DisplayName = "Delete"
                .Switch = "/delete"
                ' Delete names the Persistent switch in full, colon included. Persistent at item 8
                ' names /delete back, making a two-way pair.
                .ExclusiveList = "/persistent:-"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 11
            End With


            With .Item(8)
                .Index = 8
                .DisplayName = "Persistent"
                .Switch = "/persistent:"
                .ExclusiveList = "/delete-"
                .InputControlType = InputControlTypeEnum.TextAndComboBox
                ' The choices come from yesNoCombO_ in Declarations rather than from a list built
                ' here.
                .ComboBoxItems = Declarations.yesNoCombO_
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 12
            End With


            With .Item(9)
                .Index = 9
                .DisplayName = "Help"
                ' As in the other option lists, Help takes SyntaxPosition 2, below the 4 to 12
                ' used by the rest.
                .Switch = "help"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 2
            End With
        End With
    End Function
End Module
