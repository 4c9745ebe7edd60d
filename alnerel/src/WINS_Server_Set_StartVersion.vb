''' <summary>
''' Builds the item list for the Netsh WINS Server Set StartVersion command: a required Version text
''' field and a Help entry.
''' </summary>
Module WINS_Server_Set_StartVersion


    Function InitializeNetshWINSServerSetStartVersionData() As MyCommandItemCollection
        Dim itemCollection As MyCommandItemCollection

        With itemCollection
            .Count = 2
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh WINS Server Set StartVersion"

            .Item(0).Index = 0
            .Item(0).DisplayName = "Version"
            .Item(0).Switch = "version="
            .Item(0).InputControlType = InputControlTypeEnum.TextBox
            .Item(0).AutoQuote = True
            ' Version has no combo entries, so its value comes only from typed text, and AutoQuote
            ' is still set on it.
            .Item(0).IsRequired = True

            .Item(0).ConcatenateTextValueToPrevText = True
            .Item(0).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(0).SyntaxPosition = 6

            .Item(1).Index = 1
            .Item(1).DisplayName = "Help"
            .Item(1).Switch = "/?"
            .Item(1).ExecuteOnDBLClick = True
            .Item(1).PermanentBgColor = globalHelpItemBackgroundColoR_
            .Item(1).IsHelpItem = True
            ' Help follows Version's SyntaxPosition 6 with 7 and takes the last of the two slots
            ' sized by Count 2.
            .Item(1).SyntaxPosition = 7
        End With

        Return itemCollection
    End Function
End Module
