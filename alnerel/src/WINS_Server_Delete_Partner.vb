''' <summary>
''' Builds the leaf form for removing replication partners: an optional server field, a three-way
''' partner type list, a required Confirm checkbox and help, at SyntaxPosition 6 to 9. The server
''' field omits IsRequired, unlike the other group-50 server fields, while the checkbox is the
''' required item.
''' </summary>
Module WINS_Server_Delete_Partner
    Public Function InitializeNetshWINSServerDeletePartnerData() As MyCommandItemCollection
        Dim NetshWINSServerDeletePartnerCollection As New MyCommandItemCollection
        With NetshWINSServerDeletePartnerCollection
            '
            ' Allocate space for the command to be executed
            '
            .Count = 4
            .Item = New MyCommandItem(3) {}
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh WINS Server Delete Partner"
            '
            ' Server item
            '
            With .Item(0)
                .Index = 0
                .DisplayName = "Server IP"
                .Switch = "server="
                ' Group 50 is shared with the server fields on the Check Version, Delete Owners,
                ' PG and PNG pages.
                .SharedValuesGroupIndex = 50
                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .ConcatenateTextValueToPrevText = True
                .AutoQuote = True
                .SyntaxPosition = 6
            End With
            '
            ' Partner Type item
            '
            With .Item(1)
                .Index = 1
                .DisplayName = "Partner Type"
                .Switch = "type="
                .InputControlType = InputControlTypeEnum.ComboBox
                .AutoQuote = True
                .ComboBoxItems.Count = 3
                ' Bound 2 gives three choices, which matches Count = 3. The values 0, 1 and 2
                ' stand for Pull, Push and Both, and Both is labelled as the default.
                .ComboBoxItems.Item = New MyComboBoxItemStruct(2) {}
                .ComboBoxItems.Item(0).DisplayName = "Pull"
                .ComboBoxItems.Item(0).Switch = "0"
                .ComboBoxItems.Item(1).DisplayName = "Push"
                .ComboBoxItems.Item(1).Switch = "1"
                .ComboBoxItems.Item(2).DisplayName = "Both (Default)"
                .ComboBoxItems.Item(2).Switch = "2"
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With
            '
            ' Confirm item
            '
            With .Item(2)
                .Index = 2
                .DisplayName = "Confirm"
                ' The value 'y' is part of the switch text itself. Like the Include Partner
                ' checkbox, it sets no AutoQuote or ConcatenateTextValueToPrevText, but unlike
                ' that one it is required.
                .Switch = "confirm=y"
                .InputControlType = InputControlTypeEnum.CheckBox
                .IsRequired = True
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
        Return NetshWINSServerDeletePartnerCollection
    End Function ' InitializeNetshWINSServerDeletePartnerData
End Module ' WINS_Server_Delete_Partner
