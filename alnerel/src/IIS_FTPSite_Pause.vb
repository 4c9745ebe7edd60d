''' <summary>
''' Builds the leaf-level options for pausing FTP sites. It uses the same layout as the delete-site
''' set: shared server, user and password switches, a required site entry at position 6 that is not
''' auto-quoted, and help at position 7.
''' </summary>
Module IIS_FTPSite_Pause 'FINISHED
    Public Function InitializeIISFTPSitePauseData() As MyCommandItemCollection
        Dim MyInitialCmdsColl As MyCommandItemCollection
        Dim FTPSite As New MyCommandItem
        Dim FTPSiteHelp As New MyCommandItem

        'Initialize FTP Protocol Item 
        With MyInitialCmdsColl
            ' Five slots, 0 to 4, and each Index below matches its slot.
            .Count = 5
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .Item(0) = InitializeIISServerSharedSwitchData()
            .Item(1) = InitializeIISUserSharedSwitchData()
            .Item(2) = InitializeIISPasswordSharedSwitchData()

            With FTPSite
                .Index = 3
                .DisplayName = "FTP Site(s)"
                .InputControlType = InputControlTypeEnum.TextBox 'Text Box
                ' Required, so at least one site has to be entered for the pause set.
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 6
            End With
            .Item(3) = FTPSite

            With FTPSiteHelp
                .Index = 4
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 7
            End With
            .Item(4) = FTPSiteHelp
        End With
        Return MyInitialCmdsColl
    End Function
End Module
