''' <summary>
''' Builds the form used by the top menu's Initiate replication entry: an optional directory picked
''' through a folder dialog, a two-choice type list, and help. ParentName calls it Initiate Backup.
''' The type choices pair 0 with a full backup, labelled default, and 1 with an incremental one.
''' </summary>
Module WINS_Server_Initiate_Backup
    Public Function InitializeNetshWINSServerInitiateBackupData() As MyCommandItemCollection
        Dim NetshWINSServerInitiateBackupCollection As New MyCommandItemCollection
        With NetshWINSServerInitiateBackupCollection
            '
            ' Allocate space for the command to be executed
            '
            .Count = 3
            .Item = New MyCommandItem(2) {}
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh WINS Server Initiate Backup"
            '
            ' Initialize Directory item
            '
            With .Item(0)
                .Index = 0
                .DisplayName = "Directory"
                .Switch = "dir="
                .InputControlType = InputControlTypeEnum.TextBox
                ' Folder is the only use of this dialog kind among these forms; the file fields
                ' use FileOpen or FileSave.
                .BrowseDialogType = BrowseDialogTypeStruct.Folder
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .ConcatenateTextValueToPrevText = True
                .AutoQuote = True
                .SyntaxPosition = 6
            End With
            '
            ' Initialize Type item
            '
            With .Item(1)
                .Index = 1
                .DisplayName = "Type"
                .Switch = "type="
                .InputControlType = InputControlTypeEnum.ComboBox
                .AutoQuote = True
                .ComboBoxItems.Count = 2
                ' Bound 1 makes two choices, which matches ComboBoxItems.Count = 2.
                .ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
                .ComboBoxItems.Item(0).DisplayName = "Full Backup (Default)"
                .ComboBoxItems.Item(0).Switch = "0"
                .ComboBoxItems.Item(1).DisplayName = "Incremental Backup"
                .ComboBoxItems.Item(1).Switch = "1"
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With
            '
            ' Initialize Help item
            '
            With .Item(2)
                .Index = 2
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                ' Help shares SyntaxPosition 7 with Type rather than taking 8.
                .SyntaxPosition = 7
            End With
        End With
        Return NetshWINSServerInitiateBackupCollection
    End Function ' InitializeNetshWINSServerInitiateBackupData
End Module ' WINS_Server_Initiate_Backup
