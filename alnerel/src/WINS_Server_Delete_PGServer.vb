''' <summary>
''' Builds the leaf form for removing Persona Grata servers: one required servers field and a help
''' entry, at SyntaxPosition 6 and 7. Apart from ParentName, it is set up field for field like the
''' PNG server page, including group 50 on the servers field.
''' </summary>
Module WINS_Server_Delete_PGServer
    Public Function InitializeNetshWINSServerDeletePGServerData() As MyCommandItemCollection
        ' The local variable keeps the Owners name but holds this page's own new collection.
        Dim NetshWINSServerDeleteOwnersCollection As New MyCommandItemCollection
        With NetshWINSServerDeleteOwnersCollection
            '
            ' Allocate space for the command to be executed
            '
            .Count = 2
            .Item = New MyCommandItem(1) {}
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh WINS Server Delete PGServer"
            '
            ' Servers item
            '
            With .Item(0)
                .Index = 0
                .DisplayName = "Servers"
                .Switch = "servers="
                ' Group 50 also appears on the servers field of the Owners and PNG pages and on
                ' the server fields of Partner and Check Version.
                .SharedValuesGroupIndex = 50
                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .ConcatenateTextValueToPrevText = True
                ' AutoQuote and ConcatenateTextValueToPrevText match the Owners servers field, so
                ' the three servers= fields are handled alike.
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
        Return NetshWINSServerDeleteOwnersCollection
    End Function ' InitializeNetshWINSServerDeletePGServerData
End Module ' WINS_Server_Delete_PGServer
