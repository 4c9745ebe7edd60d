''' <summary>
''' Builds and returns the entry list for a command with two checkbox flags, a required selector for
''' which information to show, a details checkbox, a forest-scope selector and help. Each entry is
''' created, filled and appended to the collection's array, which grows by one slot at a time. The
''' two drop-down entries get their options through paired calls to IncrementComboIndex and
''' SetComboBoxData. Syntax positions mostly come from a local counter seeded by the shared
''' globalNextSyntaxPosition_. The first two flags, however, use fixed positions instead.
''' </summary>
Module WdsUtil_Get_AllServers

    Public Function InitializeWdsUtilGetAllServersData() As alnerel.MyCommandItemCollection
        Dim CommandDataList As New alnerel.MyCommandItemCollection
        CommandDataList.ExtractDataOfSelectedItemOnly = False
        CommandDataList.IsEndOfBranch = True
        CommandDataList.CurrentlySelectedItemIndex = -1 ' indicating "nothing" is currently selected
        Dim commandItem As New alnerel.MyCommandItem

        ' itemCount runs 0 to 5 over the six entries, and the final Count is 6.
        Dim itemCount As Integer = -1
        ' ******************** "/progress" *****************************
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
        ' The local counter still steps for the first two entries even though their positions are
        ' fixed below. With the shared counter at 0 beforehand, /show: gets 4, /detailed 5,
        ' /forest: 6 and help 7.
        Dim currentSyntaxPosition As Integer = globalNextSyntaxPosition_
        commandItem = InitializeMyCommandItem()
        itemCount = itemCount + 1 ' 0
        currentSyntaxPosition = currentSyntaxPosition + 1
        commandItem.Index = itemCount
        commandItem.DisplayName = "Display progress status"
        commandItem.Switch = "/progress"
        ' Group index 65 is also given to the /progress entry of the auto-add-devices builder, and
        ' 66 to its /verbose entry, so the matching flags share group values across these
        ' commands.
        commandItem.SharedValuesGroupIndex = 65
        commandItem.InputControlType = InputControlTypeEnum.CheckBox 'CHECKBOX
        commandItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        ' The position is the literal 2 rather than the local counter, and /verbose below uses 3.
        ' These equal the counter's values only when the shared counter was 0 before this call.
        commandItem.SyntaxPosition = 2
        ReDim Preserve CommandDataList.Item(itemCount)
        CommandDataList.Item(itemCount) = commandItem

        ' ******************** "/verbose" *****************************
        commandItem = InitializeMyCommandItem()
        itemCount = itemCount + 1 ' 1
        currentSyntaxPosition = currentSyntaxPosition + 1
        commandItem.Index = itemCount
        commandItem.DisplayName = "Display verbose output"
        commandItem.Switch = "/verbose"
        commandItem.SharedValuesGroupIndex = 66
        commandItem.InputControlType = InputControlTypeEnum.CheckBox 'CHECKBOX
        commandItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        ' The fixed 3 here pairs with the fixed 2 above; both flags also use the group 3
        ' background, unlike the other switch entries.
        commandItem.SyntaxPosition = 3
        ReDim Preserve CommandDataList.Item(itemCount)
        CommandDataList.Item(itemCount) = commandItem

        ' ******************** "/show:" *****************************
        commandItem = InitializeMyCommandItem()
        itemCount = itemCount + 1 ' 2
        currentSyntaxPosition = currentSyntaxPosition + 1
        commandItem.Index = itemCount
        commandItem.DisplayName = "type of information to show"
        commandItem.Switch = "/show:"
        ' The entry combines a text field with a drop-down list, and it is the only entry in this
        ' list marked required.
        commandItem.InputControlType = InputControlTypeEnum.TextAndComboBox 'COMBOBOX
        '
        commandItem.IsRequired = True
        ' The (True, True) call runs once before each option list. Each option then takes its
        ' index from a (False, False) call, so the order of the SetComboBoxData lines sets the
        ' order of those index values.
        IncrementComboIndex(True, True)
        ' The first argument is the descriptive text, and the second is the short value (config,
        ' all, images) that pairs with the /show: switch.
        SetComboBoxData(commandItem.ComboBoxItems, "  return server configuration information", "config", IncrementComboIndex(False, False))
        SetComboBoxData(commandItem.ComboBoxItems, " return server configuration and image information ", "all", IncrementComboIndex(False, False))
        SetComboBoxData(commandItem.ComboBoxItems, "  return info about image groups, boot images, and installation images on the server", "images", IncrementComboIndex(False, False))
        '
        commandItem.ConcatenateTextValueToPrevText = True
        commandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        commandItem.SyntaxPosition = currentSyntaxPosition
        ReDim Preserve CommandDataList.Item(itemCount)
        CommandDataList.Item(itemCount) = commandItem

        ' ******************** "/detailed" *****************************
        commandItem = InitializeMyCommandItem()
        itemCount = itemCount + 1 ' 3
        currentSyntaxPosition = currentSyntaxPosition + 1
        commandItem.Index = itemCount
        commandItem.DisplayName = "Return image metadata from each image"
        commandItem.Switch = "/detailed"
        commandItem.InputControlType = InputControlTypeEnum.CheckBox 'CHECKBOX
        commandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        commandItem.SyntaxPosition = currentSyntaxPosition
        ReDim Preserve CommandDataList.Item(itemCount)
        CommandDataList.Item(itemCount) = commandItem

        ' ******************** "/forest:" *****************************
        commandItem = InitializeMyCommandItem()
        itemCount = itemCount + 1 ' 4
        currentSyntaxPosition = currentSyntaxPosition + 1
        commandItem.Index = itemCount
        commandItem.DisplayName = "include entire forest "
        commandItem.Switch = "/forest:"
        ' The forest selector is built like /show: but is not required, and its options are yes
        ' and no.
        commandItem.InputControlType = InputControlTypeEnum.TextAndComboBox 'COMBOBOX
        '
        IncrementComboIndex(True, True)
        SetComboBoxData(commandItem.ComboBoxItems, "include the entire forest ", "yes", IncrementComboIndex(False, False))
        SetComboBoxData(commandItem.ComboBoxItems, "restrict to the local domain (default)", "no", IncrementComboIndex(False, False))
        '
        commandItem.ConcatenateTextValueToPrevText = True
        commandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        commandItem.SyntaxPosition = currentSyntaxPosition
        ReDim Preserve CommandDataList.Item(itemCount)
        CommandDataList.Item(itemCount) = commandItem

        '*********************** HELP Item *********************************
        Dim helpCommandItem As New alnerel.MyCommandItem
        ' Help lands in slot 5 and takes the local counter's next value, one past /forest:.
        itemCount = itemCount + 1
        currentSyntaxPosition = currentSyntaxPosition + 1
        helpCommandItem.Index = itemCount
        helpCommandItem.DisplayName = "Help"
        helpCommandItem.Switch = "/?"
        helpCommandItem.ExecuteOnDBLClick = True
        helpCommandItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        helpCommandItem.IsHelpItem = True
        helpCommandItem.SyntaxPosition = currentSyntaxPosition
        ReDim Preserve CommandDataList.Item(itemCount)
        CommandDataList.Item(itemCount) = helpCommandItem
        '*********************************************************
        CommandDataList.Count = itemCount + 1
        ' Count equals itemCount + 1, so here six entries are reported.
        Return CommandDataList
    End Function

End Module
