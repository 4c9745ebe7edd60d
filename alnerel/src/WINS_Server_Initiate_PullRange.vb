''' <summary>
''' Builds the argument list for the WINS pull-range action. It holds four required text fields, for
''' owner, server, maximum version and minimum version, plus a help entry. Each field carries a
''' switch ending in "=", auto-quoting, and the same background colour group. Their syntax positions
''' run 6, 7, 8, 9, with help at 10, which fixes the order of the arguments. The collection is
''' flagged as the end of its branch, and data is taken from every item.
''' </summary>
Module WINS_Server_Initiate_PullRange
    Function InitializeNetshWINSServerInitiatePullRangeData() As MyCommandItemCollection

        Dim MyCmdItmCol As New MyCommandItemCollection
        With MyCmdItmCol
            .Count = 5
            ' ReDim .Item(4) yields five slots, indices 0 to 4, matching Count = 5. A new field
            ' needs both numbers raised and a fresh position.
            ReDim .Item(4)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh WINS Server Initiate PullRange"

            With .Item(0)
                .index = 0
                .DisplayName = "Owner"
                .Switch = "owner="
                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .ConcatenateTextValueToPrevText = True
                .AutoQuote = True
                ' Every argument in this branch is required. None of them is an optional combo
                ' box.
                .isRequired = True

                .syntaxposition = 6
            End With

            With .Item(1)
                .index = 1
                .DisplayName = "Server"
                .Switch = "server="
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .isRequired = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .syntaxposition = 7
            End With

            With .Item(2)
                .index = 2
                .DisplayName = "Max Versions"
                ' The version bounds are free text boxes, so no range check or numeric format is
                ' applied here.
                .Switch = "maxver="
                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .ConcatenateTextValueToPrevText = True
                .AutoQuote = True
                .isRequired = True

                .syntaxposition = 8
            End With

            With .Item(3)
                .index = 3
                .DisplayName = "Min Versions"
                .Switch = "minver="
                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .ConcatenateTextValueToPrevText = True
                .AutoQuote = True
                .isRequired = True

                .syntaxposition = 9
            End With

            With .Item(4)
                .index = 4
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                ' Help takes position 10, one past the last argument at 9.
                .syntaxposition = 10
            End With
        End With

        Return MyCmdItmCol

    End Function

End Module
