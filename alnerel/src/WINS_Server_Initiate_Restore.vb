''' <summary>
''' Builds the argument list for the WINS restore action: a required directory field that opens a
''' folder browser, plus a help entry. They form a two-item collection flagged as the end of its
''' branch, and data is extracted from both items.
''' </summary>
Module WINS_Server_Initiate_Restore
    Function InitializeNetshWINSServerInitiateRestoreData() As MyCommandItemCollection

        Dim MyCmdItmCol As New MyCommandItemCollection
        With MyCmdItmCol
            .Count = 2
            ' Upper bound 1 gives two slots, matching Count = 2.
            ReDim .Item(1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh WINS Server Initiate Restore"

            With .Item(0)
                .index = 0
                .DisplayName = "Directory"
                .Switch = "dir="
                .InputControlType = InputControlTypeEnum.TextBox
                ' A folder dialog is used instead of a file dialog, because the switch is dir=,
                ' which takes a directory.
                .BrowseDialogType = BrowseDialogTypeStruct.Folder
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .ConcatenateTextValueToPrevText = True
                .AutoQuote = True
                .isRequired = True
                .syntaxposition = 6
            End With

            With .Item(1)
                .index = 1
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                ' Help is at position 7, after the directory at 6.
                .syntaxposition = 7
            End With
        End With

        Return MyCmdItmCol

    End Function

End Module
