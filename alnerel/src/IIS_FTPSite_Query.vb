''' <summary>
''' Builds the leaf-level options for querying FTP sites. It provides the shared server, user and
''' password switches, an FTP site entry at position 6 and help at position 7.
''' </summary>
Module IIS_FTPSite_Query 'FINISHED
    Public Function InitializeIISFTPSiteQueryData() As MyCommandItemCollection
        Dim MyInitialCmdsColl As MyCommandItemCollection
        Dim FTPsite As New MyCommandItem
        Dim FTPSiteHelp As New MyCommandItem

        'Initialize FTP Protocol Item 
        With MyInitialCmdsColl
            ' Five slots, 0 to 4; Count supplies the ReDim upper bound of 4.
            .Count = 5
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .Item(0) = InitializeIISServerSharedSwitchData()
            .Item(1) = InitializeIISUserSharedSwitchData()
            .Item(2) = InitializeIISPasswordSharedSwitchData()

            With FTPsite
                .Index = 3
                .DisplayName = "FTP Site(s)"
                ' Unlike the pause and delete sets, the site entry here is not marked required and
                ' is not auto-quoted.
                .InputControlType = InputControlTypeEnum.TextBox 'Text Box
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 6
            End With
            .Item(3) = FTPsite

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
