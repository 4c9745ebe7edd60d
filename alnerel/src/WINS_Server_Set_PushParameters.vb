''' <summary>
''' Builds the five-item list for the Netsh WINS Server Set PushParameters command. State is the
''' required choice, Start Up and Add Change are optional choices, and Update takes typed text.
''' Every choice offers two entries whose switches are "0" and "1", with the key held in the item's
''' own "="-terminated switch. Help is last at SyntaxPosition 10.
''' </summary>
Module WINS_Server_Set_PushParameters

    Function InitializeNetshWINSServerSetPushParametersData() As MyCommandItemCollection
        Dim itemCollection As MyCommandItemCollection

        With itemCollection
            .Count = 5
            ' ReDim to Count - 1 gives slots 0 to 4; the four parameters fill 0 to 3 and Help
            ' takes 4.
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh WINS Server Set PushParameters"

            .Item(0).Index = 0
            .Item(0).DisplayName = "State"
            .Item(0).Switch = "state="
            .Item(0).InputControlType = InputControlTypeEnum.TextAndComboBox
            .Item(0).AutoQuote = True
            ' IsRequired is set only here; Start Up and Add Change use the same combo setup
            ' without it.
            .Item(0).IsRequired = True
            .Item(0).ComboBoxItems.Count = 2
            ReDim .Item(0).ComboBoxItems.Item(.Item(0).ComboBoxItems.Count - 1)
            .Item(0).ComboBoxItems.Item(0).DisplayName = "Dont use persistent connections with push partners"
            .Item(0).ComboBoxItems.Item(0).Switch = "0"
            .Item(0).ComboBoxItems.Item(1).DisplayName = "Use persistent connections with push partners"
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
            ReDim .Item(1).ComboBoxItems.Item(.Item(1).ComboBoxItems.Count - 1)
            .Item(1).ComboBoxItems.Item(0).DisplayName = "Dont start push replication at startup (default)"
            .Item(1).ComboBoxItems.Item(0).Switch = "0"
            .Item(1).ComboBoxItems.Item(1).DisplayName = "Start push replication at startup"
            .Item(1).ComboBoxItems.Item(1).Switch = "1"
            .Item(1).ConcatenateTextValueToPrevText = True
            .Item(1).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(1).SyntaxPosition = 7

            .Item(2).Index = 2
            .Item(2).DisplayName = "Add Change"
            .Item(2).Switch = "addchange="
            .Item(2).InputControlType = InputControlTypeEnum.TextAndComboBox
            .Item(2).AutoQuote = True
            .Item(2).ComboBoxItems.Count = 2
            ReDim .Item(2).ComboBoxItems.Item(.Item(2).ComboBoxItems.Count - 1)
            ' These display names carry the digit of their own switch value as a prefix, so
            ' "0-..." pairs with Switch "0" and "1-..." with Switch "1".
            .Item(2).ComboBoxItems.Item(0).DisplayName = "0-Dont trigger replication on address change (default)"
            .Item(2).ComboBoxItems.Item(0).Switch = "0"
            .Item(2).ComboBoxItems.Item(1).DisplayName = "1-Trigger replication upon address change"
            .Item(2).ComboBoxItems.Item(1).Switch = "1"
            .Item(2).ConcatenateTextValueToPrevText = True
            .Item(2).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(2).SyntaxPosition = 8

            .Item(3).Index = 3
            .Item(3).DisplayName = "Update"
            .Item(3).Switch = "update="
            .Item(3).InputControlType = InputControlTypeEnum.TextBox
            .Item(3).AutoQuote = True
            .Item(3).ConcatenateTextValueToPrevText = True
            ' Update is the only item here painted with the group-3 background; the other
            ' parameter items use group 1.
            .Item(3).PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .Item(3).SyntaxPosition = 9

            ' Help gets the help background, double-click execution and SyntaxPosition 10, one
            ' past Update's 9.
            .Item(4).Index = 4
            .Item(4).DisplayName = "Help"
            .Item(4).Switch = "/?"
            .Item(4).ExecuteOnDBLClick = True
            .Item(4).PermanentBgColor = globalHelpItemBackgroundColoR_
            .Item(4).IsHelpItem = True
            .Item(4).SyntaxPosition = 10
        End With

        Return itemCollection
    End Function
End Module
