''' <summary>
''' Describes the parameters of netsh routing ip dnsproxy set global: query timeout, DNS mode, WINS
''' mode, logging level and help. Each parameter is filled in its own local item and assigned to its
''' slot. The local names do not follow slot order (tmpItem3 fills slot 0), so go by Index when
''' editing. The two mode fields reuse the shared enable/disable list, while the logging level
''' builds its own four-choice list inline.
''' </summary>
Module Routing_IP_DNSProxy_Set_Global

    Function InitializeNetshRoutingIPDNSProxySetGlobalData() As MyCommandItemCollection
        With InitializeNetshRoutingIPDNSProxySetGlobalData
            'netsh routing ip dnsproxy set global [querytimeout=]<Integer>
            '        [dnsmode=]enable|disable [winsmode=]enable|disable
            '        [[loglevel=]none|error|warn|info]
            'netsh routing ip dnsproxy set global /?

            .Count = 5
            ' ReDim .Item(4) makes five slots, 0 to 4, for Count 5.
            ReDim .Item(4)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh routing IP DNSProxy Set Global"

            Dim tmpItem3 As MyCommandItem

            With tmpItem3
                .Index = 0
                .DisplayName = "Query Timeout"
                .Switch = "querytimeout="
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                ' Query timeout is the entry in this list marked required.
                .IsRequired = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With
            .Item(0) = tmpItem3

            Dim tmpItem As MyCommandItem

            With tmpItem
                .Index = 1
                .DisplayName = "DNS Mode"
                .Switch = "dnsmode="
                .InputControlType = InputControlTypeEnum.TextAndComboBox
                .AutoQuote = True
                .ComboBoxItems = enableDisableCombo_
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 8
            End With
            .Item(1) = tmpItem

            Dim tmpItem2 As MyCommandItem

            With tmpItem2
                .Index = 2
                .DisplayName = "WINS Mode"
                .Switch = "winsmode="
                .InputControlType = InputControlTypeEnum.TextAndComboBox
                .AutoQuote = True
                .ComboBoxItems = enableDisableCombo_
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 9
            End With
            .Item(2) = tmpItem2

            Dim tmpItem4 As MyCommandItem

            With tmpItem4
                .Index = 3
                .DisplayName = "Logging level"
                .Switch = "loglevel="
                .InputControlType = InputControlTypeEnum.TextAndComboBox
                .AutoQuote = True
                ' The four levels none, error, warn and info come from the syntax comment; Count 4
                ' matches the four slots, indices 0 to 3, made by ReDim .ComboBoxItems.Item(3).
                .ComboBoxItems.Count = 4
                ReDim .ComboBoxItems.Item(3)
                .ComboBoxItems.Item(0).DisplayName = "None"
                ' Switch holds the lowercase value as written in the syntax comment, and
                ' DisplayName holds a capitalised label.
                .ComboBoxItems.Item(0).Switch = "none"
                .ComboBoxItems.Item(1).DisplayName = "Error"
                .ComboBoxItems.Item(1).Switch = "error"
                .ComboBoxItems.Item(2).DisplayName = "Warn"
                .ComboBoxItems.Item(2).Switch = "warn"
                .ComboBoxItems.Item(3).DisplayName = "Info"
                .ComboBoxItems.Item(3).Switch = "info"
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                ' Positions 7 to 10 follow the order of the parameters in the syntax comment, with
                ' help at 11.
                .SyntaxPosition = 10
            End With
            .Item(3) = tmpItem4

            Dim tmpItem5 As MyCommandItem

            With tmpItem5
                .Index = 4
                .DisplayName = "Help"
                ' Parameter lists use /? for help, as in the syntax comment, while the menus use a
                ' bare ?.
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 11
            End With
            .Item(4) = tmpItem5
        End With
    End Function
End Module
