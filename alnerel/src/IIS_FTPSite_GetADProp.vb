''' <summary>
''' Builds the leaf-level options for reading an FTP Active Directory property. It provides the
''' shared switches, a required user ID, a required choice between the FTP directory and FTP root
''' properties, and help, at syntax positions 6 to 8.
''' </summary>
Module IIS_FTPSite_GetADProp 'FINISHED
    Public Function InitializeIISFTPSiteGetADPropData() As MyCommandItemCollection
        Dim MyInitialCmdsColl As MyCommandItemCollection
        Dim UserID As New MyCommandItem
        Dim FTPDirOrFTPRoot As New MyCommandItem
        Dim queryHelp As New MyCommandItem

        'Initialize FTP Protocol Item 
        With MyInitialCmdsColl
            ' Six slots: three shared switches, two values and help.
            .Count = 6
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .Item(0) = InitializeIISServerSharedSwitchData()
            .Item(1) = InitializeIISUserSharedSwitchData()
            .Item(2) = InitializeIISPasswordSharedSwitchData()

            With UserID
                .Index = 3
                .DisplayName = "User ID"
                .InputControlType = InputControlTypeEnum.TextBox 'Text Box
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 6
            End With
            .Item(3) = UserID

            With FTPDirOrFTPRoot
                .Index = 4
                .DisplayName = "FTP Dir/FTP Root"
                ' Two combo entries, with the ReDim upper bound of 1 matching the Count of 2; each
                ' entry shows its DisplayName and carries the lower-case Switch text.
                .ComboBoxItems.Count = 2
                ReDim .ComboBoxItems.Item(1)
                .ComboBoxItems.Item(0).DisplayName = "FTPDirectory"
                .ComboBoxItems.Item(0).Switch = "ftpdir"
                .ComboBoxItems.Item(1).DisplayName = "FTPRoot"
                .ComboBoxItems.Item(1).Switch = "ftproot"

                .InputControlType = InputControlTypeEnum.TextAndComboBox
                ' Both the user ID and this choice are required, but only this one is auto-quoted.
                .IsRequired = True
                .AutoQuote = True 'quote the output value
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With
            .Item(4) = FTPDirOrFTPRoot

            With queryHelp
                .Index = 5
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                ' Help follows at position 8, after the property choice at 7.
                .SyntaxPosition = 8
            End With
            .Item(5) = queryHelp
        End With
        Return MyInitialCmdsColl
    End Function
End Module
