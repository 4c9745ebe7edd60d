''' <summary>
''' Builds the leaf form for deleting or tombstoning a range of records: required minimum and
''' maximum version fields, a two-choice operation list and help, at SyntaxPosition 6 to 9. The
''' version fields are plain text boxes with no browse dialog, and both set AutoQuote and
''' ConcatenateTextValueToPrevText, like the operation list.
''' </summary>
Module WINS_Server_Delete_Records
    Public Function InitializeNetshWINSServerDeleteRecordsData() As MyCommandItemCollection
        Dim NetshWINSServerDeleteRecordsCollection As New MyCommandItemCollection
        With NetshWINSServerDeleteRecordsCollection
            '
            ' Allocate space for the command to be executed
            '
            .Count = 4
            .Item = New MyCommandItem(3) {}
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh WINS Server Delete Records"
            '
            ' Min Version item
            '
            With .Item(0)
                .Index = 0
                .DisplayName = "Min Versions"
                .Switch = "minver="
                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .ConcatenateTextValueToPrevText = True
                .AutoQuote = True
                ' Both ends of the version range are IsRequired, so a form with only one bound is
                ' incomplete.
                .IsRequired = True
                .SyntaxPosition = 6
            End With
            '
            ' Max Version item
            '
            With .Item(1)
                .Index = 1
                .DisplayName = "Max Versions"
                .Switch = "maxver="
                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .ConcatenateTextValueToPrevText = True
                .AutoQuote = True
                .IsRequired = True
                .SyntaxPosition = 7
            End With
            '
            ' Operation item
            '
            With .Item(2)
                .Index = 2
                .DisplayName = "Option"
                .Switch = "op="
                .InputControlType = InputControlTypeEnum.ComboBox
                .AutoQuote = True
                .ComboBoxItems.Count = 2
                ' Bound 1 gives two choices, which matches ComboBoxItems.Count = 2.
                .ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
                .ComboBoxItems.Item(0).DisplayName = "Delete (Default)"
                ' Here 0 is labelled delete and marked default, the reverse of the Owners page,
                ' where 0 is labelled tombstone.
                .ComboBoxItems.Item(0).Switch = "0"
                .ComboBoxItems.Item(1).DisplayName = "Tombestone"
                .ComboBoxItems.Item(1).Switch = "1"
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 8
            End With
            '
            ' Help item
            '
            With .Item(3)
                .Index = 3
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 9
            End With
        End With
        Return NetshWINSServerDeleteRecordsCollection
    End Function ' InitializeNetshWINSServerDeleteRecordsData
End Module ' WINS_Server_Delete_Records
