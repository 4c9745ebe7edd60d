''' <summary>
''' Builds the five-item list for the Netsh WINS Server Set PullPartnerConfig command. Here the
''' required item is the server name or address, while State is an optional enable/disable choice.
''' Start and Interval take typed text, and Help comes last at SyntaxPosition 10. The server item is
''' the only one given a SharedValuesGroupIndex.
''' </summary>
Module WINS_Server_Set_PullPartnerConfig

    Function InitializeNetshWINSServerSetPullPartnerConfigData() As MyCommandItemCollection
        Dim itemCollection As MyCommandItemCollection

        With itemCollection
            .Count = 5
            ' Count 5 leaves slots 0 to 4, and the last slot holds Help.
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh WINS Server Set PullPartnerConfig"

            .Item(0).Index = 0
            .Item(0).DisplayName = "State"
            .Item(0).Switch = "state="
            .Item(0).InputControlType = InputControlTypeEnum.TextAndComboBox
            .Item(0).AutoQuote = True
            ' State has no IsRequired, so the required flag in this list rests on the server item
            ' alone.
            .Item(0).ComboBoxItems.Count = 2
            ReDim .Item(0).ComboBoxItems.Item(.Item(0).ComboBoxItems.Count - 1)
            .Item(0).ComboBoxItems.Item(0).DisplayName = "Disable"
            .Item(0).ComboBoxItems.Item(0).Switch = "0"
            .Item(0).ComboBoxItems.Item(1).DisplayName = "Enable (default)"
            .Item(0).ComboBoxItems.Item(1).Switch = "1"
            .Item(0).ConcatenateTextValueToPrevText = True
            .Item(0).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(0).SyntaxPosition = 6

            .Item(1).Index = 1
            .Item(1).DisplayName = "Server Name/IP"
            .Item(1).Switch = "server="
            ' Group index 50 is set only on this item; the server item in PushPartnerConfig uses
            ' the same number.
            .Item(1).SharedValuesGroupIndex = 50
            .Item(1).InputControlType = InputControlTypeEnum.TextBox
            .Item(1).AutoQuote = True
            .Item(1).IsRequired = True
            .Item(1).ConcatenateTextValueToPrevText = True
            .Item(1).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(1).SyntaxPosition = 7

            .Item(2).Index = 2
            .Item(2).DisplayName = "Start"
            .Item(2).Switch = "start="
            ' Start and Interval are free text with no choices; AutoQuote is set on them as on
            ' every non-help item in this list.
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
