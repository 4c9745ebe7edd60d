''' <summary>
''' Builds the option list for the RunAs command as a fixed collection of eight entries, each stored
''' at the array slot named by its own Index. SyntaxPosition is set independently of Index, so slot
''' order and switch order differ. The profile, environment, network, credential and smart card
''' options take positions 2 to 6. User and Program follow at 7 and 8, even though they sit in slots
''' 0 and 1, and Help is last at 9.
''' </summary>
Module RunAs
    Public Function InitializeRunAsData() As MyCommandItemCollection
        Dim itemCollection As MyCommandItemCollection
        Dim item As MyCommandItem
        itemCollection = Nothing
        ' Count and the array bound must agree: New MyCommandItem(7) gives slots 0 to 7, one for
        ' each of the eight entries below.
        itemCollection.Count = 8
        itemCollection.Item = New MyCommandItem(7) {}
        itemCollection.ExtractDataOfSelectedItemOnly = False
        itemCollection.IsEndOfBranch = True
        itemCollection.CurrentlySelectedItemIndex = -1
        itemCollection.ParentName = "RunAs"
        ' Resetting to Nothing before each entry clears every field set for the previous one, so
        ' nothing carries over.
        item = Nothing
        item.Index = 0
        item.DisplayName = "User"
        item.Switch = "/user:"
        item.InputControlType = InputControlTypeEnum.TextBox
        item.BrowseDialogType = BrowseDialogTypeStruct.Users

        item.AutoQuote = True
        item.ConcatenateTextValueToPrevText = True
        item.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        ' Position 7 places the user after the option switches even though it holds slot 0.
        item.SyntaxPosition = 7

        itemCollection.Item(item.Index) = item

        item = Nothing
        item.Index = 1
        item.DisplayName = "Program"
        item.InputControlType = InputControlTypeEnum.TextBox
        item.AutoQuote = True
        item.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        item.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        item.SyntaxPosition = 8
        itemCollection.Item(item.Index) = item

        Dim item1 As MyCommandItem : item1 = Nothing
        item1.Index = 2
        item1.DisplayName = "Load User Profile"
        item1.ForceTextValueColorToSwitchColor = True
        item1.InputControlType = InputControlTypeEnum.ComboBox
        ' A two-slot array for the Yes and No choices, so Count must stay 2. Each choice carries
        ' its own switch, and the entry itself sets none.
        item1.ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
        item1.ComboBoxItems.Count = 2
        item1.ComboBoxItems.Item(0).DisplayName = "Yes"
        item1.ComboBoxItems.Item(0).Switch = "/profile"
        item1.ComboBoxItems.Item(1).DisplayName = "No"
        item1.ComboBoxItems.Item(1).Switch = "/noprofile"
        item1.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item1.SyntaxPosition = 2
        itemCollection.Item(item1.Index) = item1

        Dim item2 As MyCommandItem : item2 = Nothing
        item2.Index = 3
        item2.DisplayName = "Use Current Environment"
        item2.Switch = "/env"
        item2.InputControlType = InputControlTypeEnum.CheckBox
        item2.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item2.SyntaxPosition = 3
        itemCollection.Item(item2.Index) = item2

        Dim item4 As MyCommandItem : item4 = Nothing
        item4.Index = 4
        item4.DisplayName = "Net Only"
        item4.Switch = "/netonly"
        ' Net Only and Save Credentials each list the other's switch with a trailing minus, which
        ' pairs the two checkboxes.
        item4.ExclusiveList = "/savecred-"
        item4.InputControlType = InputControlTypeEnum.CheckBox
        item4.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item4.SyntaxPosition = 4
        itemCollection.Item(item4.Index) = item4

        Dim item3 As MyCommandItem : item3 = Nothing
        item3.Index = 5
        item3.DisplayName = "Save Credentials"
        item3.Switch = "/savecred"
        item3.ExclusiveList = "/netonly-"
        item3.InputControlType = InputControlTypeEnum.CheckBox
        item3.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item3.SyntaxPosition = 5
        itemCollection.Item(item3.Index) = item3

        Dim item5 As MyCommandItem : item5 = Nothing
        item5.Index = 6
        item5.DisplayName = "Smart Card"
        item5.Switch = "/smartcard"
        item5.InputControlType = InputControlTypeEnum.CheckBox
        item5.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item5.SyntaxPosition = 6
        itemCollection.Item(item5.Index) = item5

        Dim item6 As MyCommandItem : item6 = Nothing
        item6.Index = 7
        item6.DisplayName = "Help"
        item6.Switch = "/?"
        item6.ExecuteOnDBLClick = True
        item6.PermanentBgColor = globalHelpItemBackgroundColoR_
        item6.IsHelpItem = True
        ' Position 9 puts Help after Program at 8, even though Help's Index is 7.
        item6.SyntaxPosition = 9
        itemCollection.Item(item6.Index) = item6

        Return itemCollection
    End Function

End Module
