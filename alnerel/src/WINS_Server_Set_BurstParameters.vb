''' <summary>
''' Builds the argument list for the WINS burst-parameters setting: a required state combo box, an
''' optional value text box, and a help entry, at positions 6 to 8. The state combo box maps "Reset
''' or disable" to "0" and "Set or enable" to "1". The collection ends its branch, and data is taken
''' from every item.
''' </summary>
Module WINS_Server_Set_BurstParameters
    Function InitializeNetshWINSServerSetBurstParametersData() As MyCommandItemCollection

        Dim MyCmdItmCol As New MyCommandItemCollection
        With MyCmdItmCol
            .Count = 3
            ' Three slots, indices 0 to 2, matching Count = 3.
            ReDim .Item(2)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh WINS Server Set BurstParameters"

            With .Item(0)
                .index = 0
                .DisplayName = "State"
                .Switch = "state="
                .InputControlType = InputControlTypeEnum.ComboBox
                .AutoQuote = True
                ' Here state is required, whereas the auto-partner branch leaves its state
                ' optional.
                .isRequired = True
                .ComboBoxItems.Count = 2
                ReDim .ComboBoxItems.Item(1)
                .ComboBoxItems.Item(0).DisplayName = "Reset or disable (Default)"
                .ComboBoxItems.Item(0).Switch = "0"
                .ComboBoxItems.Item(1).DisplayName = "Set or enable"
                .ComboBoxItems.Item(1).Switch = "1"
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .syntaxposition = 6
            End With

            With .Item(1)
                .index = 1
                .DisplayName = "Value"
                .Switch = "value="
                ' Value is free text with no isRequired flag, so it may be left empty.
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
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
                ' Help takes position 8.
                .syntaxposition = 8
            End With
        End With

        Return MyCmdItmCol

    End Function

End Module
