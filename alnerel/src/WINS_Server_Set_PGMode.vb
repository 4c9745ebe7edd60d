''' <summary>
''' Builds the item list for the Netsh WINS Server Set PGMode command: a required Mode choice and a
''' Help entry. Mode accepts typed text or one of two combo entries whose switches are the bare
''' digits "0" and "1". The collection is filled in a single With block and returned.
''' </summary>
Module WINS_Server_Set_PGMode

    Function InitializeNetshWINSServerSetPGModeData() As MyCommandItemCollection
        Dim itemCollection As MyCommandItemCollection

        With itemCollection
            .Count = 2
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 lies outside the valid slots 0 and 1, so the returned collection starts with
            ' nothing selected.
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh WINS Server Set PGMode"

            .Item(0).Index = 0
            .Item(0).DisplayName = "Mode"
            .Item(0).Switch = "mode="
            .Item(0).InputControlType = InputControlTypeEnum.TextAndComboBox
            .Item(0).AutoQuote = True
            .Item(0).IsRequired = True
            .Item(0).ComboBoxItems.Count = 2
            ' The combo array is sized the same way as the item array: Count 2 gives upper bound
            ' 1.
            ReDim .Item(0).ComboBoxItems.Item(.Item(0).ComboBoxItems.Count - 1)
            .Item(0).ComboBoxItems.Item(0).DisplayName = "Set Persona Non Grata (PNG) mode"
            .Item(0).ComboBoxItems.Item(0).Switch = "0"
            .Item(0).ComboBoxItems.Item(1).DisplayName = "Set Persona Grata (PG) mode"
            .Item(0).ComboBoxItems.Item(1).Switch = "1"
            .Item(0).ConcatenateTextValueToPrevText = True
            .Item(0).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(0).SyntaxPosition = 6

            .Item(1).Index = 1
            .Item(1).DisplayName = "Help"
            .Item(1).Switch = "/?"
            .Item(1).ExecuteOnDBLClick = True
            .Item(1).PermanentBgColor = globalHelpItemBackgroundColoR_
            .Item(1).IsHelpItem = True
            .Item(1).SyntaxPosition = 7
        End With

        Return itemCollection
    End Function

End Module
