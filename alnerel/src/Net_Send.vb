''' <summary>
''' Builds the leaf options for Net Send: four recipient choices, a required message text box and a
''' help item. ExtractDataOfSelectedItemOnly is False, so the collection is not limited to the
''' selected item. The four recipient items name one another in their ExclusiveList strings.
''' SyntaxPosition values climb from 4 to 8 in the order the parts are listed, and help is set to 2.
''' </summary>
Module Net_Send
    Public Function InitializeNetSendData() As MyCommandItemCollection
        InitializeNetSendData = Nothing
        With InitializeNetSendData
            .Count = 6
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Net Send"

            'net send Name
            .Item(0).Index = 0
            .Item(0).DisplayName = "Name"
            .Item(0).InputControlType = InputControlTypeEnum.TextBox
            .Item(0).AutoQuote = True
            ' ExclusiveList holds the other three recipient choices, each followed by '-'. The
            ' Name item has no switch, so the other items refer to it by its display name.
            .Item(0).ExclusiveList = "*-/domain-/users-"
            .Item(0).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(0).SyntaxPosition = 4

            'net send *
            .Item(1).Index = 1
            .Item(1).DisplayName = "All Names In Group"
            .Item(1).Switch = "*"
            .Item(1).InputControlType = InputControlTypeEnum.CheckBox
            .Item(1).AutoQuote = True
            ' This list opens with a leading '-', while item 0's list starts straight with '*'.
            .Item(1).ExclusiveList = "-Name-/domain-/users-"
            .Item(1).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(1).SyntaxPosition = 5

            'net send /domain
            .Item(2).Index = 2
            .Item(2).DisplayName = "All Names In Domain"
            .Item(2).Switch = "/domain"
            .Item(2).InputControlType = InputControlTypeEnum.TextAndCheckBox
            ' /domain pairs a checkbox with a text box. Its ':' separator is kept in
            ' TextboxOnlySwitch rather than in the switch string itself.
            .Item(2).TextboxOnlySwitch = ":"
            .Item(2).AutoQuote = True
            .Item(2).ExclusiveList = "-Name-*-/users-"
            .Item(2).ConcatenateTextValueToPrevText = True
            .Item(2).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(2).SyntaxPosition = 6

            'net send /users
            .Item(3).Index = 3
            .Item(3).DisplayName = "All Users Connected To Server"
            .Item(3).Switch = "/users"
            .Item(3).InputControlType = InputControlTypeEnum.CheckBox
            .Item(3).ExclusiveList = "-Name-*-/domain-"
            .Item(3).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(3).SyntaxPosition = 7

            'message
            .Item(4).Index = 4
            .Item(4).DisplayName = "Message"
            .Item(4).InputControlType = InputControlTypeEnum.TextBox
            .Item(4).AutoQuote = True
            ' Message is the only required item here; none of the recipient choices is marked
            ' required.
            .Item(4).IsRequired = True
            .Item(4).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(4).SyntaxPosition = 8

            'print help
            .Item(5).Index = 5
            .Item(5).DisplayName = "Help"
            .Item(5).Switch = "help"
            .Item(5).ExecuteOnDBLClick = True
            .Item(5).PermanentBgColor = globalHelpItemBackgroundColoR_
            .Item(5).IsHelpItem = True
            ' Help takes SyntaxPosition 2, below every other item's 4 to 8.
            .Item(5).SyntaxPosition = 2

        End With
    End Function
End Module
