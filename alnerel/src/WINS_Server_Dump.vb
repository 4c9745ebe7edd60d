''' <summary>
''' Builds the leaf form for dumping the WINS server configuration: one optional output file chosen
''' through a save dialog, and a help entry.
''' </summary>
Module WINS_Server_Dump
    Public Function InitializeNetshWINSServerDumpData() As MyCommandItemCollection
        Dim NetshWINSServerDumpCollection As New MyCommandItemCollection
        With NetshWINSServerDumpCollection
            '
            ' Allocate space for the command to be executed
            '
            .Count = 2
            .Item = New MyCommandItem(1) {}
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh WINS Server Dump"
            '
            ' File Item
            '
            With .Item(0)
                .Index = 0
                .DisplayName = "Output To File"
                ' The switch is '> ' rather than a name= form, yet it still sets AutoQuote and
                ' ConcatenateTextValueToPrevText like the other text fields.
                .Switch = "> "
                .InputControlType = InputControlTypeEnum.TextBox
                .BrowseDialogType = BrowseDialogTypeStruct.FileSave
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 6
            End With
            '
            ' Help item
            '
            With .Item(1)
                .Index = 1
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                ' Help shares SyntaxPosition 6 with the file item instead of following it at 7.
                .SyntaxPosition = 6
            End With
        End With
        Return NetshWINSServerDumpCollection
    End Function ' InitializeNetshWINSServerDumpData
End Module ' WINS_Server_Dump
