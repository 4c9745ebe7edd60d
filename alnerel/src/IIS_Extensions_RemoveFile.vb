''' <summary>
''' Builds the leaf-level option set for the remove-file command. Slots 0 to 2 hold the shared
''' server, user and password switches, followed by a required, auto-quoted file name chosen through
''' a file-open dialog and a help switch.
''' </summary>
Module IIS_Extensions_RemoveFile 'FINISHED
    Public Function InitializeIISExtensionsRemoveFileData() As MyCommandItemCollection
        Dim MyInitialCmdsColl As MyCommandItemCollection
        Dim FileExt As New MyCommandItem
        Dim FileExtHelp As New MyCommandItem

        With MyInitialCmdsColl
            ' Count is set before the ReDim because the array bound is taken from it: 5 - 1 = 4
            ' gives slots 0 to 4.
            .Count = 5
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            ' Marks this as the end of the branch; none of the items here has a child collection.
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .Item(0) = InitializeIISServerSharedSwitchData()
            .Item(1) = InitializeIISUserSharedSwitchData()
            .Item(2) = InitializeIISPasswordSharedSwitchData()

            With FileExt
                .Index = 3
                .DisplayName = "File Name"
                .BrowseDialogType = BrowseDialogTypeStruct.FileOpen
                .InputControlType = InputControlTypeEnum.TextBox 'Text Box
                .AutoQuote = True 'quote the output value
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                ' The file name follows the shared switches at position 6, and help comes last at
                ' position 7.
                .SyntaxPosition = 6
            End With
            .Item(3) = FileExt

            With FileExtHelp
                .Index = 4
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 7
            End With
            .Item(4) = FileExtHelp
        End With
        Return MyInitialCmdsColl
    End Function
End Module
