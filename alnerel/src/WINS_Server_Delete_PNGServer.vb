''' <summary>
''' Builds the leaf form for removing Persona Non Grata servers: one required servers field and a
''' help entry, at SyntaxPosition 6 and 7. Its items match the PG server page one for one; only
''' ParentName differs.
''' </summary>
Module WINS_Server_Delete_PNGServer
    Public Function InitializeNetshWINSServerDeletePNGServerData() As MyCommandItemCollection
        ' The variable name is shared with the Owners and PG builders, but each call makes a
        ' separate collection.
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
            .ParentName = "Netsh WINS Server Delete PNGServer"
            '
            ' Servers item
            '
            With .Item(0)
                .Index = 0
                .DisplayName = "Servers"
                .Switch = "servers="
                ' Same group 50 as the servers field on the PG and Owners pages and the server
                ' fields on Partner and Check Version.
                .SharedValuesGroupIndex = 50
                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .ConcatenateTextValueToPrevText = True
                .AutoQuote = True
                ' This is the only required input, so the form cannot be complete until a server
                ' list is given.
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
    End Function ' InitializeNetshWINSServerDeletePNGServerData
End Module ' WINS_Server_Delete_PNGServer
