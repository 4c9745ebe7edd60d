''' <summary>
''' Builds the four-item list for the Netsh WINS Server Set PushPartnerConfig command. The server
''' name or address is required, State is an optional enable/disable choice, and Update takes typed
''' text. Help closes the list at SyntaxPosition 9.
''' </summary>
Module WINS_Server_Set_PushPartnerConfig

    Function InitializeNetshWINSServerSetPushPartnerConfigData() As MyCommandItemCollection
        Dim itemCollection As MyCommandItemCollection

        With itemCollection
            .Count = 4
            ' Count 4 gives slots 0 to 3, one for each item set below.
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh WINS Server Set PushPartnerConfig"

            .Item(0).Index = 0
            .Item(0).DisplayName = "State"
            .Item(0).Switch = "state="
            .Item(0).InputControlType = InputControlTypeEnum.TextAndComboBox
            .Item(0).AutoQuote = True
            ' State lacks IsRequired, so in this list only the server item is flagged as required.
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
            ' This server item uses the same group index 50 as the server item in
            ' PullPartnerConfig, and no other item here sets this field.
            .Item(1).SharedValuesGroupIndex = 50
            .Item(1).InputControlType = InputControlTypeEnum.TextBox
            .Item(1).AutoQuote = True
            .Item(1).IsRequired = True
            .Item(1).ConcatenateTextValueToPrevText = True
            .Item(1).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(1).SyntaxPosition = 7


            .Item(2).Index = 2
            .Item(2).DisplayName = "Update"
            .Item(2).Switch = "update="
            .Item(2).InputControlType = InputControlTypeEnum.TextBox
            .Item(2).AutoQuote = True
            .Item(2).ConcatenateTextValueToPrevText = True
            ' Update here uses the group-1 background, unlike the Update item in PushParameters.
            .Item(2).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(2).SyntaxPosition = 8


            ' Help takes the last slot, 3, with the help background and double-click execution,
            ' and it sets no InputControlType.
            .Item(3).Index = 3
            .Item(3).DisplayName = "Help"
            .Item(3).Switch = "/?"
            .Item(3).ExecuteOnDBLClick = True
            .Item(3).PermanentBgColor = globalHelpItemBackgroundColoR_
            .Item(3).IsHelpItem = True
            .Item(3).SyntaxPosition = 9
        End With

        Return itemCollection

    End Function
End Module
