''' <summary>
''' Builds the leaf options for Net Time with SNTP: an optional computer name, /querysntp and
''' /setsntp options, and a help item. Both SNTP options are marked required, and each names the
''' other in its ExclusiveList.
''' </summary>
Module Net_Time_NTP
    Public Function InitializeNetTimeNTPData() As MyCommandItemCollection
        InitializeNetTimeNTPData = Nothing
        With InitializeNetTimeNTPData
            .Count = 4
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Net Time"

            'net time Computer_Name
            .Item(0).Index = 0
            .Item(0).DisplayName = "Computer Name"
            .Item(0).InputControlType = InputControlTypeEnum.TextBox
            .Item(0).AutoQuote = True
            .Item(0).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(0).SyntaxPosition = 4

            'net time /querysntp
            .Item(1).Index = 1
            .Item(1).DisplayName = "Query SNTP"
            .Item(1).Switch = "/querysntp"
            ' The exclusive list holds '/setsntp-', which is the other item's switch followed by
            ' '-'.
            .Item(1).ExclusiveList = "/setsntp-"
            .Item(1).InputControlType = InputControlTypeEnum.CheckBox
            .Item(1).IsRequired = True
            .Item(1).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(1).SyntaxPosition = 5

            'net time /setsntp:
            .Item(2).Index = 2
            .Item(2).DisplayName = "Set SNTP"
            .Item(2).Switch = "/setsntp"
            ' /setsntp is a TextAndCheckBox with ':' in TextboxOnlySwitch, the same layout /domain
            ' uses in Net Send. It also concatenates its text value and is auto-quoted.
            .Item(2).TextboxOnlySwitch = ":"
            .Item(2).ExclusiveList = "/querysntp-"
            .Item(2).InputControlType = InputControlTypeEnum.TextAndCheckBox
            .Item(2).AutoQuote = True
            .Item(2).IsRequired = True
            .Item(2).ConcatenateTextValueToPrevText = True
            .Item(2).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(2).SyntaxPosition = 6

            'net time help
            .Item(3).Index = 3
            ' Help is at SyntaxPosition 2, the computer name at 4, and the SNTP options at 5 and
            ' 6.
            .Item(3).DisplayName = "Help"
            .Item(3).Switch = "help"
            .Item(3).ExecuteOnDBLClick = True
            .Item(3).PermanentBgColor = globalHelpItemBackgroundColoR_
            .Item(3).IsHelpItem = True
            .Item(3).SyntaxPosition = 2

        End With
    End Function
End Module
