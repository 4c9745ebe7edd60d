''' <summary>
''' Builds the leaf-level options for creating an FTP site. It provides the three shared switches, a
''' root folder and a site name as required quoted values, optional port and IP switches, and a
''' don't-start check box. These are followed by an isolation-mode choice, three Active Directory
''' values and help. Syntax positions run from 6 to 15 in slot order. The Active Directory items use
''' the group 2 background color, which sets them apart from the group 1 items.
''' </summary>
Module IIS_FTPSite_Create 'FINISHED
    Public Function InitializeIISFTPSiteCreateData() As MyCommandItemCollection
        Dim MyInitialCmdsColl As MyCommandItemCollection
        Dim RootDirectoryPath As New MyCommandItem
        Dim FTPSiteName As New MyCommandItem
        Dim Port As New MyCommandItem
        Dim ipaddress As New MyCommandItem
        Dim donotstartserver As New MyCommandItem
        Dim isolationMode As New MyCommandItem
        Dim ADDomain As New MyCommandItem
        Dim ADAdmin As New MyCommandItem
        Dim ADPass As New MyCommandItem
        Dim FTPSiteHelp As New MyCommandItem

        'Initialize FTP Protocol Item 
        With MyInitialCmdsColl
            ' 13 slots: 3 shared items, 9 site options and help; Count must be set before the
            ' ReDim sizes the array to an upper bound of 12.
            .Count = 13
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .Item(0) = InitializeIISServerSharedSwitchData()
            .Item(1) = InitializeIISUserSharedSwitchData()
            .Item(2) = InitializeIISPasswordSharedSwitchData()


            With RootDirectoryPath
                .Index = 3
                .DisplayName = "Root Directory"
                .BrowseDialogType = BrowseDialogTypeStruct.Folder
                .InputControlType = InputControlTypeEnum.TextBox 'browse button
                .AutoQuote = True
                ' The root path and the name that follows are the only two required items built
                ' here.
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 6
            End With
            .Item(3) = RootDirectoryPath

            With FTPSiteName
                .Index = 4
                .DisplayName = "Name"
                .InputControlType = InputControlTypeEnum.TextBox 'Text Box
                .IsRequired = True
                .AutoQuote = True 'quote the output value
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With
            .Item(4) = FTPSiteName

            With Port
                .Index = 5
                .DisplayName = "Port"
                ' Port and IP address are optional switched values and, unlike the path and name,
                ' are not auto-quoted.
                .Switch = "/b"
                .InputControlType = InputControlTypeEnum.TextBox 'Text Box
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 8
            End With
            .Item(5) = Port

            With ipaddress
                .Index = 6
                .DisplayName = "IP Address"
                .Switch = "/i"
                .InputControlType = InputControlTypeEnum.TextBox 'Text Box
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 9
            End With
            .Item(6) = ipaddress

            With donotstartserver
                .Index = 7
                .DisplayName = "Dont Start"
                .Switch = "/dontstart"
                ' This is the only check box in the set; all the other value items are text or
                ' combo inputs.
                .InputControlType = InputControlTypeEnum.CheckBox 'Boolean
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 10
            End With
            .Item(7) = donotstartserver

            With isolationMode
                .Index = 8
                .DisplayName = "Isolation Mode"
                .Switch = "/isolation"
                .InputControlType = InputControlTypeEnum.TextAndComboBox
                ' The combo list gets a Count of 2 and an upper bound of 1, giving two entries;
                ' each pairs a shown DisplayName with the Switch text used for it.
                .ComboBoxItems.Count = 2
                ReDim .ComboBoxItems.Item(1)
                .ComboBoxItems.Item(0).DisplayName = "Active Directory"
                .ComboBoxItems.Item(0).Switch = "AD"
                .ComboBoxItems.Item(1).DisplayName = "Local"
                .ComboBoxItems.Item(1).Switch = "local"
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 11
            End With
            .Item(8) = isolationMode

            With ADDomain
                .Index = 9
                .DisplayName = "AD Domain"
                .Switch = "/addomain"
                .InputControlType = InputControlTypeEnum.TextBox 'Text Box
                .AutoQuote = True 'quote the output value
                ' The three AD items use the group 2 color, marking them as a block that belongs
                ' with the Active Directory isolation choice.
                .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
                .SyntaxPosition = 12
            End With
            .Item(9) = ADDomain

            With ADAdmin
                .Index = 10
                .DisplayName = "AD Admin"
                .Switch = "/adadmin"
                .InputControlType = InputControlTypeEnum.TextBox 'Text Box
                .AutoQuote = True 'quote the output value
                .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
                .SyntaxPosition = 13
            End With
            .Item(10) = ADAdmin

            With ADPass
                .Index = 11
                .DisplayName = "AD Password"
                .Switch = "/adpass"
                ' Flagged as a password and not auto-quoted, unlike the domain and admin entries
                ' above it.
                .IsPassword = True
                .InputControlType = InputControlTypeEnum.TextBox 'Text Box
                .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
                .SyntaxPosition = 14
            End With
            .Item(11) = ADPass

            With FTPSiteHelp
                .Index = 12
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                ' Help takes the last position, 15, after all other options.
                .SyntaxPosition = 15
            End With
            .Item(12) = FTPSiteHelp

        End With
        Return MyInitialCmdsColl
    End Function
End Module
