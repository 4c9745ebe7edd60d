' Builds the leaf options for connecting a user to the home directory: a device name, a /home
' check box, a password box and help. InitializeNetUseData stores the result as the subcommands of
' its second entry.
Imports alnerel.Declarations
Module Net_Use_ConnectHomeDir

    Function InitializeNetUseConnectHomeDirData() As MyCommandItemCollection

        With InitializeNetUseConnectHomeDirData
            .Count = 4
            ReDim .Item(3)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True 'This command has no next options
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Net use"

            With .Item(0)
                .Index = 0
                .DisplayName = "Device Name"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                ' Device Name is the only item in this document with IsRequired set; the device
                ' box in the connect options leaves it unset.
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 4
            End With

            With .Item(1)
                .Index = 1
                .DisplayName = "Home Directory"
                ' Its SyntaxPosition of 5 places /home between the device name at 4 and the
                ' password at 6.
                .Switch = "/home"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 5
            End With

            With .Item(2)
                .Index = 2
                .DisplayName = "Password"
                .IsPassword = True
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 6
            End With

            With .Item(3)
                .Index = 3
                .DisplayName = "Help"
                .Switch = "help"
                .ExecuteOnDBLClick = True
                ' Help uses SyntaxPosition 2 and the help background color, like the Help entries
                ' of the other option lists.
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 2
            End With

        End With
    End Function
End Module
