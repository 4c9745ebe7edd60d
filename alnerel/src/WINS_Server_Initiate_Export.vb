''' <summary>
''' Builds the argument list for the WINS export action: a required file field followed by a help
''' entry. They are returned as a two-item collection flagged as the end of its branch, with data
''' extracted from every item rather than only the selected one. The file field opens a save-file
''' browse dialog, and its value is auto-quoted.
''' </summary>
Module WINS_Server_Initiate_Export
    Function InitializeNetshWINSServerInitiateExportData() As MyCommandItemCollection

        Dim MyCmdItmCol As New MyCommandItemCollection
        With MyCmdItmCol
            .Count = 2
            ' ReDim .Item(1) creates two slots to match Count = 2. Change both values together
            ' when adding fields.
            ReDim .Item(1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh WINS Server Initiate Export"

            With .Item(0)
                .index = 0
                .DisplayName = "File"
                .Switch = "file="
                .InputControlType = InputControlTypeEnum.TextBox
                .BrowseDialogType = BrowseDialogTypeStruct.FileSave
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .ConcatenateTextValueToPrevText = True
                .isRequired = True
                .AutoQuote = True
                ' The file argument sits at position 6 and help at 7, so the help switch comes
                ' after the file argument.
                .syntaxposition = 6
            End With

            With .Item(1)
                .index = 1
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .syntaxposition = 7
            End With

        End With

        Return MyCmdItmCol

    End Function
End Module
