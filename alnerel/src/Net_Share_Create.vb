''' <summary>
''' Builds the leaf options for creating a share. They are a folder-browsable Share Name=Drive:Path
''' text box, colon-suffixed switches for grant, user limit, remark and caching, an unlimited-users
''' checkbox and a help item. Every switched item except help sets ConcatenateTextValueToPrevText.
''' The user limit and unlimited options name each other in ExclusiveList. The caching choice is a
''' combo box whose four entries carry their own switch values.
''' </summary>
Module Net_Share_Create
    Public Function InitializeNetShareCreateData() As MyCommandItemCollection
        InitializeNetShareCreateData = Nothing
        With InitializeNetShareCreateData
            .Count = 7
            ' Count 7 gives an upper bound of 6, so Item(0) to Item(6) exist.
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Net Share"

            'net share Drive:path
            .Item(0).Index = 0
            .Item(0).DisplayName = "Share Name=Drive:Path"
            .Item(0).InputControlType = InputControlTypeEnum.TextBox
            ' The path field gets a folder browse dialog; unlike the path field for deleting a
            ' share, it is not marked required.
            .Item(0).BrowseDialogType = BrowseDialogTypeStruct.Folder
            .Item(0).AutoQuote = True
            .Item(0).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(0).SyntaxPosition = 4

            'net share /grant:
            .Item(1).Index = 1
            .Item(1).DisplayName = "Grant"
            ' The trailing colon is part of the switch string here, unlike /domain and /setsntp,
            ' which keep it in TextboxOnlySwitch.
            .Item(1).Switch = "/grant:"
            .Item(1).InputControlType = InputControlTypeEnum.TextBox
            .Item(1).ConcatenateTextValueToPrevText = True
            .Item(1).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(1).SyntaxPosition = 5

            'net share /users:
            .Item(2).Index = 2
            .Item(2).DisplayName = "User Limit"
            .Item(2).Switch = "/users:"
            ' The list holds one switch, '/unlimited' followed by '-'. Item 3 lists '/users:-'
            ' back, so the pair refer to each other by switch text, colon included.
            .Item(2).ExclusiveList = "/unlimited-"
            .Item(2).InputControlType = InputControlTypeEnum.TextBox
            .Item(2).ConcatenateTextValueToPrevText = True
            .Item(2).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(2).SyntaxPosition = 6

            'net share /unlimited
            .Item(3).Index = 3
            .Item(3).DisplayName = "Unlimited Users"
            .Item(3).Switch = "/unlimited"
            .Item(3).ExclusiveList = "/users:-"
            .Item(3).InputControlType = InputControlTypeEnum.CheckBox
            .Item(3).ConcatenateTextValueToPrevText = True
            .Item(3).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(3).SyntaxPosition = 7

            'net share /remark
            .Item(4).Index = 4
            .Item(4).DisplayName = "Remark"
            .Item(4).Switch = "/remark:"
            .Item(4).InputControlType = InputControlTypeEnum.TextBox
            .Item(4).AutoQuote = True
            .Item(4).ConcatenateTextValueToPrevText = True
            .Item(4).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(4).SyntaxPosition = 8

            'net share /cache:
            .Item(5).Index = 5
            .Item(5).DisplayName = "Caching"
            .Item(5).Switch = "/cache:"
            .Item(5).InputControlType = InputControlTypeEnum.ComboBox
            ' ComboBoxItems.Count is set before the ReDim below because the bound is computed from
            ' it: 4 - 1 = 3, which gives entries 0 to 3.
            .Item(5).ComboBoxItems.Count = 4
            .Item(5).ConcatenateTextValueToPrevText = True
            ReDim .Item(5).ComboBoxItems.Item(.Item(5).ComboBoxItems.Count - 1)
            .Item(5).ComboBoxItems.Item(0).DisplayName = "Manual"
            .Item(5).ComboBoxItems.Item(0).Switch = "manual"
            .Item(5).ComboBoxItems.Item(1).DisplayName = "Documents"
            .Item(5).ComboBoxItems.Item(1).Switch = "documents"
            .Item(5).ComboBoxItems.Item(2).DisplayName = "Programs"
            .Item(5).ComboBoxItems.Item(2).Switch = "Programs"
            .Item(5).ComboBoxItems.Item(3).DisplayName = "None"
            .Item(5).ComboBoxItems.Item(3).Switch = "none"
            .Item(5).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(5).SyntaxPosition = 9


            'net share help
            .Item(6).Index = 6
            .Item(6).DisplayName = "Help"
            .Item(6).Switch = "help"
            .Item(6).ExecuteOnDBLClick = True
            .Item(6).PermanentBgColor = globalHelpItemBackgroundColoR_
            .Item(6).IsHelpItem = True
            ' Help again takes SyntaxPosition 2, while the other items run from 4 to 9 in listed
            ' order.
            .Item(6).SyntaxPosition = 2

        End With
    End Function
End Module
