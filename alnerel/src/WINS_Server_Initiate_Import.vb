''' <summary>
''' Builds the argument list for the WINS import action: a required file field and a help entry, in
''' a two-item collection flagged as the end of its branch. It differs from export in one way: the
''' file field opens an open-file dialog, because the file must already exist for reading.
''' </summary>
Module WINS_Server_Initiate_Import
    Function InitializeNetshWINSServerInitiateImportData() As MyCommandItemCollection

        Dim MyCmdItmCol As New MyCommandItemCollection
        With MyCmdItmCol
            .Count = 2
            ' Two slots, indices 0 and 1, matching Count = 2 on the line above.
            ReDim .Item(1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh WINS Server Initiate Import"

            With .Item(0)
                .index = 0
                .DisplayName = "File"
                .Switch = "file="
                .InputControlType = InputControlTypeEnum.TextBox
                .BrowseDialogType = BrowseDialogTypeStruct.FileOpen
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .ConcatenateTextValueToPrevText = True
                .isRequired = True
                .AutoQuote = True
                .syntaxposition = 6
            End With

            With .Item(1)
                .index = 1
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                ' Help takes position 7, directly after the file argument at 6.
                .syntaxposition = 7
            End With

        End With

        Return MyCmdItmCol

    End Function

End Module
