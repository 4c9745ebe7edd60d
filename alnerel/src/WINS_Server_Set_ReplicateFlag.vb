''' <summary>
''' Builds the item list for the Netsh WINS Server Set ReplicateFlag command: a required State
''' choice between two entries and a Help entry. Each entry switches to a bare digit under the
''' item's "state=" switch: "0" is labelled replication off and "1" replication on. The collection
''' is filled in one With block and returned.
''' </summary>
Module WINS_Server_Set_ReplicateFlag

    Function InitializeNetshWINSServerSetReplicateFlagData() As MyCommandItemCollection
        Dim itemCollection As MyCommandItemCollection

        With itemCollection
            .Count = 2
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' Only slots 0 and 1 are valid, so -1 means nothing is selected on return.
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh WINS Server Set ReplicateFlag"

            .Item(0).Index = 0
            .Item(0).DisplayName = "State"
            .Item(0).Switch = "state="
            .Item(0).InputControlType = InputControlTypeEnum.TextAndComboBox
            .Item(0).AutoQuote = True
            .Item(0).IsRequired = True
            .Item(0).ComboBoxItems.Count = 2
            ' The combo array bound is Count - 1, so its two entries sit at 0 and 1.
            ReDim .Item(0).ComboBoxItems.Item(.Item(0).ComboBoxItems.Count - 1)
            .Item(0).ComboBoxItems.Item(0).DisplayName = "Disable (replication off)"
            .Item(0).ComboBoxItems.Item(0).Switch = "0"
            .Item(0).ComboBoxItems.Item(1).DisplayName = "Enable (replication on)"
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
