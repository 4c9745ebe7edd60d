''' <summary>
''' Builds the argument list for the WINS pull action: one required server name or IP field and a
''' help entry, returned as a two-item collection at the end of its branch. Every item's data is
''' extracted, not only the selected one.
''' </summary>
Module WINS_Server_Initiate_Pull
    Function InitializeNetshWINSServerInitiatePullData() As MyCommandItemCollection

        Dim MyCmdItmCol As New MyCommandItemCollection
        With MyCmdItmCol
            .Count = 2
            ' Upper bound 1 gives the two slots that Count = 2 declares.
            ReDim .Item(1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh WINS Server Initiate Pull"

            With .Item(0)
                .index = 0
                .DisplayName = "Server Name/IP"
                .Switch = "server="
                ' Group 50 is also set on the server field of the push branch, so both fields
                ' belong to the same shared-values group.
                .SharedValuesGroupIndex = 50
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .isRequired = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .syntaxposition = 6
            End With

            With .Item(1)
                .index = 1
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                ' Help sits at position 7, after the server argument at 6.
                .syntaxposition = 7
            End With

        End With

        Return MyCmdItmCol

    End Function

End Module
