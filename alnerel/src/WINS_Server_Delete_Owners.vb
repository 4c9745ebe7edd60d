''' <summary>
''' Builds the leaf form for deleting or tombstoning owners: a required servers field, a two-choice
''' operation list, and a help entry. Each choice pairs a label with a Switch value, with 0 labelled
''' as the default tombstone and 1 as delete.
''' </summary>
Module WINS_Server_Delete_Owners
    Public Function InitializeNetshWINSServerDeleteOwnersData() As MyCommandItemCollection
        Dim NetshWINSServerDeleteOwnersCollection As New MyCommandItemCollection
        With NetshWINSServerDeleteOwnersCollection
            '
            ' Allocate space for the command to be executed
            '
            .Count = 3
            .Item = New MyCommandItem(2) {}
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh WINS Server Delete Owners"
            '
            ' Servers item
            '
            With .Item(0)
                .Index = 0
                .DisplayName = "Servers"
                .Switch = "servers="
                ' Shares group number 50 with the server fields on the PG, PNG, Partner and Check
                ' Version pages.
                .SharedValuesGroupIndex = 50
                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .ConcatenateTextValueToPrevText = True
                ' Sets AutoQuote, like the same field on the PG and PNG server pages.
                .AutoQuote = True
                .IsRequired = True
                .SyntaxPosition = 6
            End With
            '
            ' Operation item
            '
            With .Item(1)
                .Index = 1
                .DisplayName = "Option"
                .Switch = "op="
                .InputControlType = InputControlTypeEnum.ComboBox
                .AutoQuote = True
                .ComboBoxItems.Count = 2
                ' Bound 1 makes two choices, which matches ComboBoxItems.Count = 2.
                .ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
                .ComboBoxItems.Item(0).DisplayName = "Tombestone (Default)"
                ' Here 0 is labelled tombstone, but on the Records page 0 is labelled delete, so
                ' the same number carries opposite labels on the two forms. Keep each list as it
                ' stands when copying between them.
                .ComboBoxItems.Item(0).Switch = "0"
                .ComboBoxItems.Item(1).DisplayName = "Delete"
                .ComboBoxItems.Item(1).Switch = "1"
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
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
        Return NetshWINSServerDeleteOwnersCollection
    End Function ' InitializeNetshWINSServerDeleteOwnersData
End Module ' WINS_Server_Delete_Owners
