''' <summary>
''' Builds the leaf form for checking version ID consistency: a required server field, an optional
''' output file picked through a save dialog, and a help entry. Both fields set AutoQuote and
''' ConcatenateTextValueToPrevText and sit at SyntaxPosition 6 and 7, with help at 8.
''' </summary>
Module WINS_Server_Check_Version
    Public Function InitializeNetshWINSServerCheckVersionData() As MyCommandItemCollection
        Dim NetshWINSServerCheckVersionCollection As New MyCommandItemCollection
        With NetshWINSServerCheckVersionCollection
            '
            ' Allocate space for the command to be executed
            '
            .Count = 3
            .Item = New MyCommandItem(2) {}
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh WINS Server Check Version"
            '
            ' Server IP item
            '
            With .Item(0)
                .Index = 0
                .DisplayName = "Server IP"
                .Switch = "server="
                ' Group number 50 is also given to the server fields on the Delete Owners, PG
                ' server, PNG server and Partner pages; no other item on this page sets a group.
                .SharedValuesGroupIndex = 50
                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .ConcatenateTextValueToPrevText = True
                .AutoQuote = True
                .IsRequired = True
                .SyntaxPosition = 6
            End With
            '
            ' File name item
            '
            With .Item(1)
                .Index = 1
                .DisplayName = "File Name"
                .Switch = "file="
                .InputControlType = InputControlTypeEnum.TextBox
                ' FileSave, as on the Dump page, whereas the file fields on the Check Name page
                ' use FileOpen.
                .BrowseDialogType = BrowseDialogTypeStruct.FileSave
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                ' The file field omits IsRequired, so only the server field must be filled on this
                ' form.
                .SyntaxPosition = 7
            End With
            '
            ' Help item
            '
            With .Item(2)
                .Index = 2
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 8
            End With
        End With
        Return NetshWINSServerCheckVersionCollection
    End Function ' InitializeNetshWINSServerCheckVersionData
End Module ' WINS_Server_Check_Version
