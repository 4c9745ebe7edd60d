''' <summary>
''' Builds the leaf-level options for querying FTP virtual directories. It provides the shared
''' server, user and password switches, a required auto-quoted FTP site, an optional parent virtual
''' path and a help switch, at syntax positions 6 to 8.
''' </summary>
Module IIS_FTPDirectory_Query 'FINISHED
    Public Function InitializeIISFTPDirectoryQueryData() As MyCommandItemCollection
        Dim MyInitialCmdsColl As MyCommandItemCollection
        Dim FTPSite As New MyCommandItem
        Dim ParentVirtualPath As New MyCommandItem
        Dim QueryHelp As New MyCommandItem

        'Initialize FTP Protocol Item 
        With MyInitialCmdsColl
            ' Six slots, 0 to 5; this set has no directory name item and stops at the site and
            ' parent path.
            .Count = 6
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .Item(0) = InitializeIISServerSharedSwitchData()
            .Item(1) = InitializeIISUserSharedSwitchData()
            .Item(2) = InitializeIISPasswordSharedSwitchData()

            With FTPSite
                .Index = 3
                .DisplayName = "FTP Site"
                .InputControlType = InputControlTypeEnum.TextBox 'Text Box
                .AutoQuote = True 'quote the output value
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 6
            End With
            .Item(3) = FTPSite

            With ParentVirtualPath
                .Index = 4
                .DisplayName = "Parent Virtual Path"
                .InputControlType = InputControlTypeEnum.TextBox 'Text Box
                ' IsRequired is not set here, unlike the site above, so only the FTP site is
                ' mandatory.
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With
            .Item(4) = ParentVirtualPath

            With QueryHelp
                .Index = 5
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 8
            End With
            .Item(5) = QueryHelp
        End With
        Return MyInitialCmdsColl
    End Function
End Module
