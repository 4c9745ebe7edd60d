''' <summary>
''' Builds a leaf form with a single required server name or address field plus help, at
''' SyntaxPosition 6 and 7. It has the same shape as the PG and PNG pages, but its field uses
''' server= rather than servers= and has no shared values group.
''' </summary>
Module WINS_Server_Delete_Server
    Public Function InitializeNetshWINSServerDeleteServerData() As MyCommandItemCollection
        Dim NetshWINSServerDeleteServerCollection As New MyCommandItemCollection
        With NetshWINSServerDeleteServerCollection
            '
            ' Allocate space for the command to be executed
            '
            .Count = 2
            .Item = New MyCommandItem(1) {}
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh WINS Server Delete Server"
            '
            ' Server item
            '
            With .Item(0)
                .Index = 0
                ' The label allows either a name or an IP, whereas the Partner and Check Version
                ' server fields are labelled IP only.
                .DisplayName = "Server Name/IP"
                .Switch = "server="
                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .ConcatenateTextValueToPrevText = True
                .AutoQuote = True
                .IsRequired = True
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
                .SyntaxPosition = 7
            End With
        End With
        Return NetshWINSServerDeleteServerCollection
    End Function ' InitializeNetshWINSServerDeleteServerData
End Module ' WINS_Server_Delete_Server
