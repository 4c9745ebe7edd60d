Module PowerConfig_GlobalPwrFlag

    ''' <summary>
    ''' Arguments for the global power flag command: the On/Off value at syntax position 3 and the
    ''' flag name at position 4.
    ''' </summary>
    Public Function InitializePowerConfigGlobalPwrFlagData() As MyCommandItemCollection
        ' Create an instance of the MyCommandItemCollection object
        Dim myCommandItemCollectionItem As MyCommandItemCollection
        ' Create an array of intiailized MyCommandItem objects
        myCommandItemCollectionItem.ExtractDataOfSelectedItemOnly = False
        myCommandItemCollectionItem.IsEndOfBranch = True
        myCommandItemCollectionItem.CurrentlySelectedItemIndex = -1
        Dim myCommandItemItem As MyCommandItem
        Dim intMainItemIndex As Integer = -1
        Dim intMainItemSyntaxPosition As Integer = 2
        ' create contents for selected object current item, in the order of appearance.
        myCommandItemItem = InitializeMyCommandItem()
        intMainItemIndex += 1
        intMainItemSyntaxPosition += 1
        With myCommandItemItem
            .Index = intMainItemIndex
            .DisplayName = "On/Off"
            ' The text before ^ matches the Switch of the Flag item below; keep them in step if
            ' that switch changes.
            .DependencyPolicies = "/option^1~2"
            .IsRequired = True
            .InputControlType = InputControlTypeEnum.ComboBox
            ' Uses the shared onOffCombO_ list, the same one the hibernation command uses, instead
            ' of building its own.
            .ComboBoxItems = onOffCombO_
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = intMainItemSyntaxPosition
            ' Complete .Item() with those variables here.
            ReDim Preserve myCommandItemCollectionItem.Item(intMainItemIndex)
            myCommandItemCollectionItem.Item(intMainItemIndex) = myCommandItemItem
        End With

        ' second "Item" control to be added to the collection.
        myCommandItemItem = InitializeMyCommandItem()
        intMainItemIndex += 1
        intMainItemSyntaxPosition += 1
        With myCommandItemItem
            .Index = intMainItemIndex
            .DisplayName = "Flag"
            .Switch = "/option"
            .IsRequired = True
            .InputControlType = InputControlTypeEnum.ComboBox
            ' Count must equal the ReDim bound below plus one; adding a flag means raising both.
            .ComboBoxItems.Count = 5
            ReDim .ComboBoxItems.Item(4) ' .Item can be from 0 to 4: 5 elements.
            .ComboBoxItems.Item(0).DisplayName = "Display battery meter icon in the system tray."
            .ComboBoxItems.Item(0).Switch = "batteryicon"
            .ComboBoxItems.Item(1).DisplayName = "Multiple battery display in system Power Meter."
            .ComboBoxItems.Item(1).Switch = "multibattery"
            .ComboBoxItems.Item(2).DisplayName = "Prompt for password on resuming the system."
            .ComboBoxItems.Item(2).Switch = "resumepassword"
            .ComboBoxItems.Item(3).DisplayName = "Wake on ring support"
            .ComboBoxItems.Item(3).Switch = "wakeonring"
            .ComboBoxItems.Item(4).DisplayName = "Dimming video display on battery power."
            .ComboBoxItems.Item(4).Switch = "videodim"
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = intMainItemSyntaxPosition
            ' Complete .Item() with those variables here.
            ReDim Preserve myCommandItemCollectionItem.Item(intMainItemIndex)
            myCommandItemCollectionItem.Item(intMainItemIndex) = myCommandItemItem
        End With
        ' Two items, last index 1, so Count is 2.
        myCommandItemCollectionItem.Count = intMainItemIndex + 1 ' set # of myCommandItems
        ' return myCommandItemCollection to calling function
        Return myCommandItemCollectionItem
    End Function

End Module
