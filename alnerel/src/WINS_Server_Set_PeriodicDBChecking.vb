''' <summary>
''' Builds the six-item list for the Netsh WINS Server Set PeriodicDBChecking command. Only State is
''' required. Check Against is an optional choice, and Maximum Records, Check Every and Start take
''' typed text. Each combo entry's switch is a bare digit, while the owning item's switch ends in
''' "=", so the item holds the key and the entry holds only the value. Help closes the list at
''' SyntaxPosition 11.
''' </summary>
Module WINS_Server_Set_PeriodicDBChecking

    Function InitializeNetshWINSServerSetPeriodicDBCheckingData() As MyCommandItemCollection
        Dim itemCollection As MyCommandItemCollection

        With itemCollection
            .Count = 6
            ' Count 6 gives slots 0 through 5, and the Index values set below repeat these slots.
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh WINS Server Set PeriodicDBChecking"

            .Item(0).Index = 0
            .Item(0).DisplayName = "State"
            .Item(0).Switch = "state="
            .Item(0).InputControlType = InputControlTypeEnum.TextAndComboBox
            .Item(0).AutoQuote = True
            ' State is the only required item here; Check Against has the same control type but no
            ' IsRequired.
            .Item(0).IsRequired = True
            .Item(0).ComboBoxItems.Count = 2
            ' The combo bound is derived from its own Count, so Count 2 yields entries 0 and 1.
            ' Raising Count without filling the new entry leaves it unset, and assigning an extra
            ' entry without raising Count writes out of range.
            ReDim .Item(0).ComboBoxItems.Item(.Item(0).ComboBoxItems.Count - 1)
            .Item(0).ComboBoxItems.Item(0).DisplayName = "Disable"
            .Item(0).ComboBoxItems.Item(0).Switch = "0"
            .Item(0).ComboBoxItems.Item(1).DisplayName = "Enable (Default)"
            .Item(0).ComboBoxItems.Item(1).Switch = "1"
            .Item(0).ConcatenateTextValueToPrevText = True
            .Item(0).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(0).SyntaxPosition = 6

            .Item(1).Index = 1
            .Item(1).DisplayName = "Maximum Records"
            .Item(1).Switch = "maxrec="
            .Item(1).InputControlType = InputControlTypeEnum.TextBox
            .Item(1).AutoQuote = True
            .Item(1).ConcatenateTextValueToPrevText = True
            .Item(1).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(1).SyntaxPosition = 7

            .Item(2).Index = 2
            .Item(2).DisplayName = "Check Against"
            .Item(2).Switch = "checkagainst="
            .Item(2).InputControlType = InputControlTypeEnum.TextAndComboBox
            .Item(2).AutoQuote = True
            .Item(2).ComboBoxItems.Count = 2
            ReDim .Item(2).ComboBoxItems.Item(.Item(2).ComboBoxItems.Count - 1)
            ' The labels mark which value is the default, but nothing here preselects it; each
            ' entry sets only its display text and switch.
            .Item(2).ComboBoxItems.Item(0).DisplayName = "Owner server (Default)"
            .Item(2).ComboBoxItems.Item(0).Switch = "0"
            .Item(2).ComboBoxItems.Item(1).DisplayName = "Randomly selected server"
            .Item(2).ComboBoxItems.Item(1).Switch = "1"
            .Item(2).ConcatenateTextValueToPrevText = True
            .Item(2).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(2).SyntaxPosition = 8

            .Item(3).Index = 3
            .Item(3).DisplayName = "Check Every"
            .Item(3).Switch = "checkevery="
            .Item(3).InputControlType = InputControlTypeEnum.TextBox
            .Item(3).AutoQuote = True
            .Item(3).ConcatenateTextValueToPrevText = True
            .Item(3).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(3).SyntaxPosition = 9

            .Item(4).Index = 4
            ' SyntaxPosition rises by one per item in list order, from 6 at State to 10 here.
            .Item(4).DisplayName = "Start"
            .Item(4).Switch = "start="
            .Item(4).InputControlType = InputControlTypeEnum.TextBox
            .Item(4).AutoQuote = True
            .Item(4).ConcatenateTextValueToPrevText = True
            .Item(4).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(4).SyntaxPosition = 10

            .Item(5).Index = 5
            .Item(5).DisplayName = "Help"
            .Item(5).Switch = "/?"
            .Item(5).ExecuteOnDBLClick = True
            .Item(5).PermanentBgColor = globalHelpItemBackgroundColoR_
            .Item(5).IsHelpItem = True
            .Item(5).SyntaxPosition = 11

        End With

        Return itemCollection
    End Function

End Module
