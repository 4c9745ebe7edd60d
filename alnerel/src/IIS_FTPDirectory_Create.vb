''' <summary>
''' Builds the leaf-level options for creating an FTP virtual directory. The shared server, user and
''' password switches come first, followed by the FTP site, an optional parent virtual path, the
''' directory name, its physical folder and a help switch. SyntaxPosition climbs from 6 to 10 in
''' slot order, and each item's Index matches its slot.
''' </summary>
Module IIS_FTPDirectory_Create 'FINISHED
    Public Function InitializeIISFTPDirectoryCreateData() As MyCommandItemCollection
        Dim MyInitialCmdsColl As MyCommandItemCollection
        Dim FTPSite As New MyCommandItem
        Dim ParentVirtualPath As New MyCommandItem
        Dim vdir As New MyCommandItem
        Dim vdirPath As New MyCommandItem
        Dim vdirHelp As New MyCommandItem

        'Initialize FTP Protocol Item 
        With MyInitialCmdsColl
            ' Eight slots: the 3 shared switches plus 5 items built here; the ReDim relies on
            ' Count being set first.
            .Count = 8
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .Item(0) = InitializeIISServerSharedSwitchData()
            .Item(1) = InitializeIISUserSharedSwitchData()
            .Item(2) = InitializeIISPasswordSharedSwitchData()

            'start the structure for the Create cmd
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
                ' The parent path sets ConcatenateTextValueToPrevText and is neither required nor
                ' auto-quoted, unlike the site name before it.
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With
            .Item(4) = ParentVirtualPath

            With vdir
                .Index = 5
                .DisplayName = "Virtual Directory Name"
                .InputControlType = InputControlTypeEnum.TextBox 'Text Box
                .IsRequired = True
                ' The directory name is required and quoted on its own, in contrast to the
                ' concatenated parent path above.
                .AutoQuote = True 'quote the output value
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 8
            End With
            .Item(5) = vdir

            With vdirPath
                .Index = 6
                .DisplayName = "Virutual Dir Physical Path"
                ' A folder browse dialog is offered for the physical path, while the input itself
                ' stays a text box.
                .BrowseDialogType = BrowseDialogTypeStruct.Folder
                .InputControlType = InputControlTypeEnum.TextBox 'text box
                .IsRequired = True
                .AutoQuote = True 'quote the output value
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 9
            End With
            .Item(6) = vdirPath

            With vdirHelp
                .Index = 7
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                ' Help takes position 10, after the four values.
                .SyntaxPosition = 10
            End With
            .Item(7) = vdirHelp
        End With
        Return MyInitialCmdsColl
    End Function
End Module
