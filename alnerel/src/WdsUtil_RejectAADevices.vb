''' <summary>
''' Builds the switch list for rejecting pending devices: progress and verbose checkboxes at fixed
''' positions 2 and 3, an optional server name, a required request id with one preset value, and
''' help. Positions start from the shared globalNextSyntaxPosition_, raised here by 1, and a local
''' copy advances once per entry, Help included.
''' </summary>
Module WdsUtil_RejectAADevices
    Public Function InitializeWdsUtilRejectAADevicesData() As MyCommandItemCollection

        Dim syntax_command_collection As New MyCommandItemCollection
        syntax_command_collection.ExtractDataOfSelectedItemOnly = False  'get all the data in the &combo collection
        syntax_command_collection.IsEndOfBranch = True ' this way it won't look else where for other combo collection data  even if present, like defined in binary data file
        syntax_command_collection.CurrentlySelectedItemIndex = -1

        ' Replaced by InitializeMyCommandItem before each entry except Help.
        Dim syntax_control_item As New MyCommandItem
        Dim tmpCount As Integer = -1

        globalNextSyntaxPosition_ += 1  'this one taken by 'WdsUtil' syntax and is at 1
        ' With the counter at 4 on entry it becomes 5; the checkboxes take the local copy to 7,
        ' then server 8, request id 9 and Help 10.
        Dim tmpCurrentPosition As Integer = globalNextSyntaxPosition_
        '-----adding sub item command  --------
        syntax_control_item = InitializeMyCommandItem()
        tmpCount += 1
        tmpCurrentPosition += 1
        syntax_control_item.Index = tmpCount
        syntax_control_item.DisplayName = "Display progress status"
        syntax_control_item.Switch = "/progress"
        ' Same group indexes 65, 66 and 67 for /progress, /verbose and /server: as in the other
        ' builders.
        syntax_control_item.SharedValuesGroupIndex = 65
        syntax_control_item.InputControlType = InputControlTypeEnum.CheckBox
        syntax_control_item.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        ' Fixed position; the local copy is still advanced above.
        syntax_control_item.SyntaxPosition = 2
        ReDim Preserve syntax_command_collection.Item(tmpCount)
        syntax_command_collection.Item(tmpCount) = syntax_control_item      'set the structure 

        '-----adding sub item command  --------
        syntax_control_item = InitializeMyCommandItem()
        tmpCount += 1
        tmpCurrentPosition += 1
        syntax_control_item.Index = tmpCount
        syntax_control_item.DisplayName = "Display verbose output"
        syntax_control_item.Switch = "/verbose"
        syntax_control_item.SharedValuesGroupIndex = 66
        syntax_control_item.InputControlType = InputControlTypeEnum.CheckBox
        syntax_control_item.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        syntax_control_item.SyntaxPosition = 3
        ReDim Preserve syntax_command_collection.Item(tmpCount)
        syntax_command_collection.Item(tmpCount) = syntax_control_item      'set the structure 

        '-----adding sub item command  --------
        syntax_control_item = InitializeMyCommandItem()
        tmpCount += 1
        tmpCurrentPosition += 1
        syntax_control_item.Index = tmpCount
        syntax_control_item.DisplayName = "Server name "
        syntax_control_item.Switch = "/server:"
        syntax_control_item.SharedValuesGroupIndex = 67
        syntax_control_item.InputControlType = InputControlTypeEnum.TextBox
        syntax_control_item.AutoQuote = True
        syntax_control_item.ConcatenateTextValueToPrevText = True
        syntax_control_item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        syntax_control_item.SyntaxPosition = tmpCurrentPosition
        ReDim Preserve syntax_command_collection.Item(tmpCount)
        syntax_command_collection.Item(tmpCount) = syntax_control_item      'set the structure 

        '-----adding sub item command  --------
        syntax_control_item = InitializeMyCommandItem()
        tmpCount += 1
        tmpCurrentPosition += 1
        syntax_control_item.Index = tmpCount
        syntax_control_item.DisplayName = "Request Id"
        syntax_control_item.Switch = "/requestid:"
        syntax_control_item.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' Unlike the other combo entries in these files, this one sets AutoQuote.
        syntax_control_item.IsRequired = True
        syntax_control_item.AutoQuote = True
        ' Called with its result discarded, before the single entry, so its effect precedes the
        ' index call below.
        IncrementComboIndex(True, True)
        ' The only preset is the value "all"; the entry's type is TextAndComboBox, so the list is
        ' not its only input.
        SetComboBoxData(syntax_control_item.ComboBoxItems, "reject all pending devices", "all", IncrementComboIndex(False, False))
        syntax_control_item.ConcatenateTextValueToPrevText = True
        syntax_control_item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        syntax_control_item.SyntaxPosition = tmpCurrentPosition
        ReDim Preserve syntax_command_collection.Item(tmpCount)
        syntax_command_collection.Item(tmpCount) = syntax_control_item      'set the structure 

        '-----adding sub item command  --------
        Dim syntax_help_item As New MyCommandItem
        tmpCount += 1
        tmpCurrentPosition += 1
        syntax_help_item.Index = tmpCount
        syntax_help_item.DisplayName = "Help"
        syntax_help_item.Switch = "/?"
        syntax_help_item.ExecuteOnDBLClick = True
        syntax_help_item.PermanentBgColor = globalHelpItemBackgroundColoR_
        syntax_help_item.IsHelpItem = True
        syntax_help_item.SyntaxPosition = tmpCurrentPosition
        ReDim Preserve syntax_command_collection.Item(tmpCount)
        syntax_command_collection.Item(tmpCount) = syntax_help_item      'set the structure 

        ' Count = 4 + 1 = 5 entries.
        syntax_command_collection.Count = tmpCount + 1
        Return syntax_command_collection
    End Function
End Module
