''' <summary>
''' Builds the leaf options for changing an existing share. They are a share name text box, user
''' limit and unlimited-users options that name each other as exclusive, a remark, a caching combo
''' box and a help item. This matches the create options but has no grant switch and no folder
''' browse dialog. As a result, each later item's SyntaxPosition is one lower, running from 5 to 8
''' instead of 6 to 9.
''' </summary>
Module Net_Share_Modify
    Public Function InitializeNetShareModifyData() As MyCommandItemCollection
        InitializeNetShareModifyData = Nothing
        With InitializeNetShareModifyData
            .Count = 6
            ' Count 6 gives indexes 0 to 5.
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Net Share"

            'net share ShareName
            .Item(0).Index = 0
            .Item(0).DisplayName = "Share Name"
            .Item(0).InputControlType = InputControlTypeEnum.TextBox
            .Item(0).AutoQuote = True
            .Item(0).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' The share name is neither required nor browsable; only AutoQuote is set for it.
            .Item(0).SyntaxPosition = 4

            'net share /users:
            .Item(1).Index = 1
            .Item(1).DisplayName = "User Limit"
            .Item(1).Switch = "/users:"
            ' '/unlimited-' names item 2 by its switch, and item 2 names this item as '/users:-'
            ' with the colon included.
            .Item(1).ExclusiveList = "/unlimited-"
            .Item(1).InputControlType = InputControlTypeEnum.TextBox
            .Item(1).ConcatenateTextValueToPrevText = True
            .Item(1).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(1).SyntaxPosition = 5

            'net share /unlimited
            .Item(2).Index = 2
            .Item(2).DisplayName = "Un-limited Users"
            .Item(2).Switch = "/unlimited"
            .Item(2).ExclusiveList = "/users:-"
            .Item(2).InputControlType = InputControlTypeEnum.CheckBox
            .Item(2).ConcatenateTextValueToPrevText = True
            .Item(2).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(2).SyntaxPosition = 6

            'net share /remark
            .Item(3).Index = 3
            .Item(3).DisplayName = "Remark"
            .Item(3).Switch = "/remark:"
            .Item(3).InputControlType = InputControlTypeEnum.TextBox
            .Item(3).AutoQuote = True
            .Item(3).ConcatenateTextValueToPrevText = True
            .Item(3).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(3).SyntaxPosition = 7

            'net share /cache:
            .Item(4).Index = 4
            .Item(4).DisplayName = "Caching"
            .Item(4).Switch = "/cache:"
            .Item(4).InputControlType = InputControlTypeEnum.ComboBox
            ' The combo count has to come before the ReDim, which sizes the entries to an upper
            ' bound of 4 - 1 = 3. Each entry pairs a display name with its own switch text.
            .Item(4).ComboBoxItems.Count = 4
            .Item(4).ConcatenateTextValueToPrevText = True
            ReDim .Item(4).ComboBoxItems.Item(.Item(4).ComboBoxItems.Count - 1)
            .Item(4).ComboBoxItems.Item(0).DisplayName = "Manual"
            .Item(4).ComboBoxItems.Item(0).Switch = "manual"
            .Item(4).ComboBoxItems.Item(1).DisplayName = "Documents"
            .Item(4).ComboBoxItems.Item(1).Switch = "documents"
            .Item(4).ComboBoxItems.Item(2).DisplayName = "Programs"
            .Item(4).ComboBoxItems.Item(2).Switch = "Programs"
            .Item(4).ComboBoxItems.Item(3).DisplayName = "None"
            .Item(4).ComboBoxItems.Item(3).Switch = "none"
            .Item(4).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(4).SyntaxPosition = 8


            'net share help
            .Item(5).Index = 5
            .Item(5).DisplayName = "Help"
            .Item(5).Switch = "help"
            .Item(5).ExecuteOnDBLClick = True
            .Item(5).PermanentBgColor = globalHelpItemBackgroundColoR_
            .Item(5).IsHelpItem = True
            ' Help keeps SyntaxPosition 2, as in the other collections.
            .Item(5).SyntaxPosition = 2

        End With
    End Function
End Module
