''' <summary>
''' Builds the argument list for setting the WINS backup path: a required directory field with a
''' folder browser, an optional shutdown-backup combo box, and a help entry, at positions 6 to 8.
''' The combo box maps its disable label to "0" and its enable label to "1". The collection ends its
''' branch.
''' </summary>
Module WINS_Server_Set_BackupPath
    Function InitializeNetshWINSServerSetBackupPathData() As MyCommandItemCollection

        Dim MyCmdItmCol As New MyCommandItemCollection
        With MyCmdItmCol
            .Count = 3
            ' Three slots, indices 0 to 2, matching Count = 3.
            ReDim .Item(2)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh WINS Server Set BackupPath"

            With .Item(0)
                .index = 0
                .DisplayName = "Directory"
                .Switch = "dir="
                .InputControlType = InputControlTypeEnum.TextBox
                ' The folder browser matches dir=, which expects a directory rather than a file.
                .BrowseDialogType = BrowseDialogTypeStruct.Folder
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .ConcatenateTextValueToPrevText = True
                .AutoQuote = True
                .isRequired = True
                .syntaxposition = 6
            End With

            With .Item(1)
                .index = 1
                .DisplayName = "Shutdown"
                .Switch = "atshutdown="
                .InputControlType = InputControlTypeEnum.ComboBox
                .AutoQuote = True
                .ComboBoxItems.Count = 2
                ' Two entries, with the default (disable) first as "0" and enable second as "1".
                ReDim .ComboBoxItems.Item(1)
                .ComboBoxItems.Item(0).DisplayName = "Disable WINS backup during shutdown (Default)"
                .ComboBoxItems.Item(0).Switch = "0"
                .ComboBoxItems.Item(1).DisplayName = "Enable WINS backup during shutdown"
                .ComboBoxItems.Item(1).Switch = "1"
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .syntaxposition = 7
            End With

            With .Item(2)
                .index = 2
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                ' Help at position 8 follows the shutdown option at 7.
                .syntaxposition = 8
            End With

        End With

        Return MyCmdItmCol

    End Function

End Module
