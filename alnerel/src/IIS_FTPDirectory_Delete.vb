''' <summary>
''' Builds the leaf-level options for deleting an FTP virtual directory. The shared server, user and
''' password switches come first, followed by the FTP site, an optional parent virtual path, a
''' required directory name and help, at syntax positions 6 to 9. There is no physical path entry,
''' so this set is one item shorter than the create set.
''' </summary>
Module IIS_FTPDirectory_Delete 'FINISHED
    Public Function InitializeIISFTPDirectoryDeleteData() As MyCommandItemCollection
        Dim MyInitialCmdsColl As MyCommandItemCollection
        Dim FTPSite As New MyCommandItem
        Dim ParentVirtualPath As New MyCommandItem
        Dim vdirname As New MyCommandItem
        Dim vdirHelp As New MyCommandItem

        'Initialize FTP Protocol Item 
        With MyInitialCmdsColl
            ' Seven slots, 0 to 6; Count supplies the ReDim upper bound of 6.
            .Count = 7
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
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With
            .Item(4) = ParentVirtualPath

            With vdirname
                .Index = 5
                .DisplayName = "Virtual Directory Name"

                .InputControlType = InputControlTypeEnum.TextBox 'Text Box
                .IsRequired = True
                ' Unlike the create set, the directory name here is not auto-quoted and is
                ' concatenated to the preceding text, in the same way as the parent path.
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 8
            End With
            .Item(5) = vdirname

            With vdirHelp
                .Index = 6
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                ' Help sits at position 9, directly after the directory name.
                .SyntaxPosition = 9
            End With
            .Item(6) = vdirHelp
        End With
        Return MyInitialCmdsColl
    End Function
End Module
