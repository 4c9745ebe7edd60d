''' <summary>
''' Builds the leaf options for Net Session: an optional auto-quoted computer name, /delete and
''' /list checkboxes, and a help item. Each call returns a fresh collection. No item is marked
''' required and no ExclusiveList is set, so nothing here keeps /delete and /list apart.
''' </summary>
Module Net_Session
    Public Function InitializeNetSessionData() As MyCommandItemCollection
        InitializeNetSessionData = Nothing
        With InitializeNetSessionData
            .Count = 4
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Net Session"

            'Net Session\Computer_Name
            .Item(0).Index = 0
            .Item(0).DisplayName = "Computer Name"
            .Item(0).InputControlType = InputControlTypeEnum.TextBox
            .Item(0).AutoQuote = True
            .Item(0).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(0).SyntaxPosition = 4

            'NET SESSION [\\computername] /DELETE
            .Item(1).Index = 1
            .Item(1).DisplayName = "Delete"
            .Item(1).Switch = "/delete"
            .Item(1).InputControlType = InputControlTypeEnum.CheckBox
            ' Delete and List share the group 2 background colour, which sets them apart from the
            ' group 1 computer name field.
            .Item(1).PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .Item(1).SyntaxPosition = 5

            'NET SESSION [\\computername] /LIST
            .Item(2).Index = 2
            .Item(2).DisplayName = "List"
            .Item(2).Switch = "/list"
            .Item(2).InputControlType = InputControlTypeEnum.CheckBox
            .Item(2).PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .Item(2).SyntaxPosition = 6

            'net session help
            .Item(3).Index = 3
            .Item(3).DisplayName = "Help"
            .Item(3).Switch = "help"
            .Item(3).ExecuteOnDBLClick = True
            .Item(3).PermanentBgColor = globalHelpItemBackgroundColoR_
            .Item(3).IsHelpItem = True
            ' Help takes SyntaxPosition 2, below the 4 to 6 used by the other items.
            .Item(3).SyntaxPosition = 2

        End With
    End Function
End Module
