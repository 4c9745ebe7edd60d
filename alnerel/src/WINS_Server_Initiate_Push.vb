''' <summary>
''' Builds the argument list for the WINS push action: a required server field, an optional
''' propagation combo box and a help entry, with positions 6, 7 and 8. The server field shares value
''' group 50 with the pull branch. The combo box maps each readable label to the string "0" or "1"
''' held in its Switch.
''' </summary>
Module WINS_Server_Initiate_Push
    Function InitializeNetshWINSServerInitiatePushData() As MyCommandItemCollection

        Dim MyCmdItmCol As New MyCommandItemCollection
        With MyCmdItmCol
            .Count = 3
            ' Three slots, indices 0 to 2, matching Count = 3.
            ReDim .Item(2)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh WINS Server Initiate Push"

            With .Item(0)
                .index = 0
                .DisplayName = "Server Name/IP"
                .Switch = "server="
                ' Same group number as the pull branch's server field, so both fields belong to
                ' one shared-values group.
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
                .DisplayName = "Prop Request"
                .Switch = "propreq="
                .InputControlType = InputControlTypeEnum.ComboBox
                .AutoQuote = True
                ' The combo list has its own Count and array, and these must agree with each
                ' other: Count 2 with ReDim upper bound 1.
                .ComboBoxItems.Count = 2
                ReDim .ComboBoxItems.Item(1)
                ' The entry labelled default is listed first and holds "0". Choosing "Push trigger
                ' to all partners" supplies "1" for propreq= instead.
                .ComboBoxItems.Item(0).DisplayName = "Specified server only (Default)"
                .ComboBoxItems.Item(0).Switch = "0"
                .ComboBoxItems.Item(1).DisplayName = "Push trigger to all partners"
                .ComboBoxItems.Item(1).Switch = "1"
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .syntaxposition = 7
            End With

            With .Item(2)
                .index = 2
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                ' Help follows at position 8.
                .syntaxposition = 8
            End With: End With

        Return MyCmdItmCol

    End Function

End Module
