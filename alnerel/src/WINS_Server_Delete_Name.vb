''' <summary>
''' Builds the leaf form for deleting one registered name: a required name, a required end
''' character, an optional scope, and a help entry, at SyntaxPosition 6 to 9. All three text fields
''' set AutoQuote and ConcatenateTextValueToPrevText, and none has a browse dialog.
''' </summary>
Module WINS_Server_Delete_Name
    Public Function InitializeNetshWINSServerDeleteNameData() As MyCommandItemCollection
        Dim NetshWINSServerDeleteNameCollection As New MyCommandItemCollection
        With NetshWINSServerDeleteNameCollection
            '
            ' Allocate space for the command to be executed
            '
            .Count = 4
            .Item = New MyCommandItem(3) {}
            ' Leaf pages clear this flag, which the menus set, and mark IsEndOfBranch instead.
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh WINS Server Delete Name"
            '
            ' Name item
            '
            With .Item(0)
                .Index = 0
                .DisplayName = "Registered Name"
                .Switch = "name="
                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .ConcatenateTextValueToPrevText = True
                .AutoQuote = True
                .IsRequired = True
                .SyntaxPosition = 6
            End With
            '
            ' Endchar item
            '
            With .Item(1)
                .Index = 1
                .DisplayName = "End Char"
                ' End Char is IsRequired like the name, while Scope below omits IsRequired and so
                ' is the only optional field on this page.
                .Switch = "endchar="
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .IsRequired = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With
            '
            ' Scope item
            '
            With .Item(2)
                .Index = 2
                .DisplayName = "Scope Name"
                .Switch = "scope="
                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .ConcatenateTextValueToPrevText = True
                .AutoQuote = True
                .SyntaxPosition = 8
            End With
            '
            ' Help item
            '
            With .Item(3)
                ' Help at position 9 follows the last field. It carries IsHelpItem and the shared
                ' help colour, like the help on each leaf page here.
                .Index = 3
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 9
            End With
        End With
        Return NetshWINSServerDeleteNameCollection
    End Function ' InitializeNetshWINSServerDeleteNameData
End Module ' WINS_Server_Delete_Name
