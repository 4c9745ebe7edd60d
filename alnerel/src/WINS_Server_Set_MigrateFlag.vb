''' <summary>
''' Builds the item list for the Netsh WINS Server Set MigrateFlag command: a required State choice
''' and a Help entry. The collection is a local that is filled inside one With block and returned to
''' the caller. Colours come from shared globals.
''' </summary>
Module WINS_Server_Set_MigrateFlag

    Function InitializeNetshWINSServerSetMigrateFlagData() As MyCommandItemCollection
        ' Declared without New, so the With block works only because MyCommandItemCollection is a
        ' value type whose fields start at their defaults.
        Dim itemCollection As MyCommandItemCollection

        With itemCollection
            .Count = 2
            ' ReDim takes an upper bound: Count 2 gives Item(0) and Item(1), so Count must be
            ' raised before any added item is set.
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh WINS Server Set MigrateFlag"

            .Item(0).Index = 0
            .Item(0).DisplayName = "State"
            .Item(0).Switch = "state="
            .Item(0).InputControlType = InputControlTypeEnum.TextAndComboBox
            .Item(0).AutoQuote = True
            .Item(0).IsRequired = True
            .Item(0).ComboBoxItems.Count = 2
            ReDim .Item(0).ComboBoxItems.Item(.Item(0).ComboBoxItems.Count - 1)
            .Item(0).ComboBoxItems.Item(0).DisplayName = "Disable (Migrate off)"
            .Item(0).ComboBoxItems.Item(0).Switch = "0"
            .Item(0).ComboBoxItems.Item(1).DisplayName = "Enable (Migrate on)"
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
