''' <summary>
''' Builds the item list for the Netsh WINS Server Set NameRecord command: four optional free-text
''' timing fields followed by Help. No item sets IsRequired and none has combo choices, so every
''' value comes from typed text. Items are numbered both by array slot and by a SyntaxPosition that
''' rises by one from 6.
''' </summary>
Module WINS_Server_Set_NameRecord

    Function InitializeNetshWINSServerSetNameRecordData() As MyCommandItemCollection
        Dim itemCollection As MyCommandItemCollection

        With itemCollection
            .Count = 5
            ' Count 5 means a ReDim to upper bound 4, which is the Help slot; each item's Index
            ' repeats its array position.
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh WINS Server Set NameRecord"

            ' The four text items set AutoQuote and ConcatenateTextValueToPrevText the same way
            ' and differ only in label, switch and SyntaxPosition.
            .Item(0).Index = 0
            .Item(0).DisplayName = "Renew"
            .Item(0).Switch = "renew="
            .Item(0).InputControlType = InputControlTypeEnum.TextBox
            .Item(0).AutoQuote = True
            .Item(0).ConcatenateTextValueToPrevText = True
            .Item(0).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(0).SyntaxPosition = 6

            .Item(1).Index = 1
            .Item(1).DisplayName = "Extinction"
            .Item(1).Switch = "extinction="
            .Item(1).InputControlType = InputControlTypeEnum.TextBox
            .Item(1).AutoQuote = True
            .Item(1).ConcatenateTextValueToPrevText = True
            .Item(1).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(1).SyntaxPosition = 7

            .Item(2).Index = 2
            .Item(2).DisplayName = "Extiction Timeout"
            .Item(2).Switch = "extimeout="
            .Item(2).InputControlType = InputControlTypeEnum.TextBox
            .Item(2).AutoQuote = True
            .Item(2).ConcatenateTextValueToPrevText = True
            .Item(2).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(2).SyntaxPosition = 8

            .Item(3).Index = 3
            .Item(3).DisplayName = "Verification"
            .Item(3).Switch = "verification="
            .Item(3).InputControlType = InputControlTypeEnum.TextBox
            .Item(3).AutoQuote = True
            .Item(3).ConcatenateTextValueToPrevText = True
            .Item(3).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(3).SyntaxPosition = 9

            ' Help is last and takes SyntaxPosition 10. It gets the help background and is marked
            ' to execute on double-click, and it sets no InputControlType.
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
