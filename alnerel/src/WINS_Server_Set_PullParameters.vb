''' <summary>
''' Builds the six-item list for the Netsh WINS Server Set PullParameters command. State is the
''' required choice, Start Up is an optional choice, and Start, Interval and Retry take typed text.
''' Both choices offer entries switching "0" and "1" under their own "="-terminated parent switch.
''' Help ends the list at SyntaxPosition 11, one past Retry.
''' </summary>
Module WINS_Server_Set_PullParameters

    Function InitializeNetshWINSServerSetPullParametersData() As MyCommandItemCollection
        Dim itemCollection As MyCommandItemCollection

        With itemCollection
            ' Count 6 and the ReDim below yield slots 0 to 5, one for each item assigned in this
            ' block.
            .Count = 6
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' Set to -1 so that no slot from 0 to 5 is selected in the returned collection.
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh WINS Server Set PullParameters"

            .Item(0).Index = 0
            .Item(0).DisplayName = "State"
            .Item(0).Switch = "state="
            .Item(0).InputControlType = InputControlTypeEnum.TextAndComboBox
            .Item(0).AutoQuote = True
            ' Only State carries IsRequired; Start Up below shares its control type and AutoQuote
            ' but has no IsRequired.
            .Item(0).IsRequired = True
            .Item(0).ComboBoxItems.Count = 2
            ReDim .Item(0).ComboBoxItems.Item(.Item(0).ComboBoxItems.Count - 1)
            .Item(0).ComboBoxItems.Item(0).DisplayName = "Dont use persistent connections with pull partners"
            .Item(0).ComboBoxItems.Item(0).Switch = "0"
            .Item(0).ComboBoxItems.Item(1).DisplayName = "Use persistent connections with pull partners"
            .Item(0).ComboBoxItems.Item(1).Switch = "1"
            .Item(0).ConcatenateTextValueToPrevText = True
            .Item(0).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(0).SyntaxPosition = 6

            .Item(1).Index = 1
            .Item(1).DisplayName = "Start Up"
            ' Label and switch are separate strings: this item displays "Start Up" but its switch
            ' is "strtup=".
            .Item(1).Switch = "strtup="
            .Item(1).InputControlType = InputControlTypeEnum.TextAndComboBox
            .Item(1).AutoQuote = True
            .Item(1).ComboBoxItems.Count = 2
            ' Count 2 sizes the array to upper bound 1, matching the two entries assigned next.
            ReDim .Item(1).ComboBoxItems.Item(.Item(1).ComboBoxItems.Count - 1)
            .Item(1).ComboBoxItems.Item(0).DisplayName = "Dont start pull replication at startup (default)"
            .Item(1).ComboBoxItems.Item(0).Switch = "0"
            .Item(1).ComboBoxItems.Item(1).DisplayName = "Start pull replication at startup"
            .Item(1).ComboBoxItems.Item(1).Switch = "1"
            .Item(1).ConcatenateTextValueToPrevText = True
            .Item(1).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(1).SyntaxPosition = 7

            .Item(2).Index = 2
            .Item(2).DisplayName = "Start"
            .Item(2).Switch = "start="
            ' Start, Interval and Retry are plain text boxes, and their ComboBoxItems are never
            ' sized here.
            .Item(2).InputControlType = InputControlTypeEnum.TextBox
            .Item(2).AutoQuote = True
            .Item(2).ConcatenateTextValueToPrevText = True
            .Item(2).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(2).SyntaxPosition = 8


            .Item(3).Index = 3
            .Item(3).DisplayName = "Interval"
            .Item(3).Switch = "interval="
            .Item(3).InputControlType = InputControlTypeEnum.TextBox
            .Item(3).AutoQuote = True
            .Item(3).ConcatenateTextValueToPrevText = True
            .Item(3).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(3).SyntaxPosition = 9

            .Item(4).Index = 4
            .Item(4).DisplayName = "Retry"
            .Item(4).Switch = "retry="
            .Item(4).InputControlType = InputControlTypeEnum.TextBox
            .Item(4).AutoQuote = True
            .Item(4).ConcatenateTextValueToPrevText = True
            .Item(4).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(4).SyntaxPosition = 10

            ' Help sits in the last slot, 5, with the help background and double-click execution,
            ' and it sets no InputControlType.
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
