''' <summary>
''' Builds the argument list for the WINS auto-partner configuration setting: a state combo box,
''' free-text interval and time-to-live fields, and a help entry, at positions 6 to 9. None of the
''' three arguments is flagged as required. The state combo box maps "Reset (Default)" to "0" and
''' "Set" to "1". The collection ends its branch, and every item's data is extracted.
''' </summary>
Module WINS_Server_Set_AutoPartnerConfig
    Function InitializeNetshWINSServerSetAutoPartnerConfigData() As MyCommandItemCollection

        Dim MyCmdItmCol As New MyCommandItemCollection
        With MyCmdItmCol
            .Count = 4
            ' Four slots, indices 0 to 3, matching Count = 4.
            ReDim .Item(3)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh WINS Server Set AutoPartnerConfig"

            With .Item(0)
                .index = 0
                .DisplayName = "State"
                .Switch = "state="
                ' State is not flagged as required, unlike the state field of the burst-parameters
                ' branch.
                .InputControlType = InputControlTypeEnum.ComboBox
                .AutoQuote = True
                .ComboBoxItems.Count = 2
                ' The combo array gets upper bound 1 for its two entries, consistent with
                ' ComboBoxItems.Count = 2.
                ReDim .ComboBoxItems.Item(1)
                .ComboBoxItems.Item(0).DisplayName = "Reset (Default)"
                .ComboBoxItems.Item(0).Switch = "0"
                .ComboBoxItems.Item(1).DisplayName = "Set"
                .ComboBoxItems.Item(1).Switch = "1"
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .syntaxposition = 6
            End With

            With .Item(1)
                .index = 1
                .DisplayName = "Interval"
                .Switch = "interval="
                ' The interval and time-to-live values are plain text. No unit or numeric check is
                ' applied in this definition.
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .syntaxposition = 7
            End With


            With .Item(2)
                .index = 2
                .DisplayName = "Time To Live"
                .Switch = "ttl="
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .syntaxposition = 8
            End With

            With .Item(3)
                .index = 3
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                ' Help comes after the three arguments, at position 9.
                .syntaxposition = 9
            End With
        End With

        Return MyCmdItmCol

    End Function

End Module
