''' <summary>
''' Builds the switch list for the multicast-transmission subcommand: thirteen entries covering
''' progress and verbose checkboxes, image and server text boxes, a fixed image-type flag, a
''' transmission-type chooser and two scheduling fields. The scheduling fields carry dependency
''' policies that name the chooser's switch and its scheduledcast value. Positions start from the
''' shared globalNextSyntaxPosition_, raised here by 1, and a local copy advances once for every
''' entry, including Help. Entries are appended with ReDim Preserve, with tmpCount as both upper
''' bound and Index.
''' </summary>
Module WdsUtil_New_MulticastTransmission
    Public Function InitializeWdsUtilNewMulticastTransmissionData() As MyCommandItemCollection

        Dim syntax_command_collection As New MyCommandItemCollection
        syntax_command_collection.ExtractDataOfSelectedItemOnly = False  'get all the data in the &combo collection
        syntax_command_collection.IsEndOfBranch = True ' this way it won't look else where for other combo collection data  even if present, like defined in binary data file
        syntax_command_collection.CurrentlySelectedItemIndex = -1

        ' Replaced by InitializeMyCommandItem before every entry except Help, which is built from
        ' its own New value.
        Dim syntax_control_item As New MyCommandItem
        Dim tmpCount As Integer = -1

        globalNextSyntaxPosition_ += 1  'this one taken by 'WdsUtil' syntax and is at 1
        ' With the counter at 4 on entry it becomes 5. The checkboxes take the local copy to 7,
        ' then image 8, server 9, friendly name 10, description 11, image type 12, image group 13,
        ' filename 14, transmission type 15, time 16 and clients 17. Help gets 18.
        Dim tmpCurrentPosition As Integer = globalNextSyntaxPosition_
        '-----adding sub item command  --------
        syntax_control_item = InitializeMyCommandItem()
        tmpCount += 1
        ' Advanced even though this entry uses the fixed position 2, which keeps the later entries
        ' three past the shared counter.
        tmpCurrentPosition += 1
        syntax_control_item.Index = tmpCount
        syntax_control_item.DisplayName = "Display progress status"
        syntax_control_item.Switch = "/progress"
        ' Same group index as the /Progress entry of the other builders; 66 and 67 below follow
        ' the same pattern for /verbose and /server:.
        syntax_control_item.SharedValuesGroupIndex = 65
        ' This builder uses InputControlTypeEnum members where the capture and discover builders
        ' use the cs-prefixed constants.
        syntax_control_item.InputControlType = InputControlTypeEnum.CheckBox
        syntax_control_item.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        ' Fixed positions 2 and 3 for progress and verbose, independent of the base.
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
        syntax_control_item.DisplayName = "Image name "
        syntax_control_item.Switch = "/image:"
        syntax_control_item.InputControlType = InputControlTypeEnum.TextBox
        ' Image name, friendly name, image type and transmission type are the required entries
        ' here.
        syntax_control_item.IsRequired = True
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
        syntax_control_item.DisplayName = "Friendly Name"
        syntax_control_item.Switch = "/friendlyname:"
        syntax_control_item.InputControlType = InputControlTypeEnum.TextBox
        syntax_control_item.IsRequired = True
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
        syntax_control_item.DisplayName = "Description "
        syntax_control_item.Switch = "/description:"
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
        syntax_control_item.DisplayName = "Image Type"
        ' The value is part of the switch text itself, so this checkbox emits the whole
        ' "/imagetype:install" string rather than a typed value.
        syntax_control_item.Switch = "/imagetype:install"
        syntax_control_item.InputControlType = InputControlTypeEnum.CheckBox
        syntax_control_item.IsReadOnly = True
        syntax_control_item.IsRequired = True
        ' Preset as checked, read-only and required, so the image-type flag is on from the start
        ' and sits in group 3 colouring with the other checkboxes.
        syntax_control_item.IsChecked = True
        syntax_control_item.IsCheckedInListview = True
        syntax_control_item.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        syntax_control_item.SyntaxPosition = tmpCurrentPosition
        ReDim Preserve syntax_command_collection.Item(tmpCount)
        syntax_command_collection.Item(tmpCount) = syntax_control_item      'set the structure 

        '-----adding sub item command  --------
        syntax_control_item = InitializeMyCommandItem()
        tmpCount += 1
        tmpCurrentPosition += 1
        syntax_control_item.Index = tmpCount
        syntax_control_item.DisplayName = "Image Group name "
        syntax_control_item.Switch = "/imagegroup:"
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
        syntax_control_item.DisplayName = "image file name"
        syntax_control_item.Switch = "/filename:"
        syntax_control_item.InputControlType = InputControlTypeEnum.TextBox
        ' A FileOpen browse entry, but not required here, unlike the discover-image /Filename:
        ' entry.
        syntax_control_item.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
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
        syntax_control_item.DisplayName = "Transmission Type"
        syntax_control_item.Switch = "/transmissiontype:"
        ' A combined text and combo entry with no AutoQuote, unlike the plain text boxes around
        ' it.
        syntax_control_item.InputControlType = InputControlTypeEnum.TextAndComboBox
        syntax_control_item.IsRequired = True
        ' The return value of this first call is discarded, so it is made for its effect; it runs
        ' before the entries so that this effect comes before the index calls below.
        IncrementComboIndex(True, True)
        ' Each entry's index argument comes from its own IncrementComboIndex(False, False) call,
        ' made in listing order. The lowercase autocast and scheduledcast strings are the forms
        ' that the dependency policies below quote.
        SetComboBoxData(syntax_control_item.ComboBoxItems, "Auto Casting", "autocast", IncrementComboIndex(False, False))
        SetComboBoxData(syntax_control_item.ComboBoxItems, "Scheduled Casting", "scheduledcast", IncrementComboIndex(False, False))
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
        syntax_control_item.DisplayName = "transmission starting time (YYYY/MM/DD:hh:mm)"
        syntax_control_item.Switch = "/time:"
        ' The policy text repeats the /transmissiontype: switch and the scheduledcast value
        ' verbatim, so a change to either should be mirrored here and in the /clients: entry.
        syntax_control_item.DependencyPolicies = "/transmissiontype:scheduledcast^1~2"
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
        syntax_control_item.DisplayName = "Number of clients to wait for before transmitting"
        syntax_control_item.Switch = "/clients:"
        ' Same policy as the /time: entry, tying both scheduling fields to the scheduledcast
        ' choice.
        syntax_control_item.DependencyPolicies = "/transmissiontype:scheduledcast^1~2"
        syntax_control_item.InputControlType = InputControlTypeEnum.TextBox
        syntax_control_item.AutoQuote = True
        syntax_control_item.ConcatenateTextValueToPrevText = True
        syntax_control_item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        syntax_control_item.SyntaxPosition = tmpCurrentPosition
        ReDim Preserve syntax_command_collection.Item(tmpCount)
        syntax_command_collection.Item(tmpCount) = syntax_control_item      'set the structure 

        '-----adding sub item command  --------
        Dim syntax_help_item As New MyCommandItem
        tmpCount += 1
        ' Unlike the capture and discover builders, Help advances the position here and gets its
        ' own (18 in the example above).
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
        ' Count = 12 + 1 = 13 entries.
        syntax_command_collection.Count = tmpCount + 1
        Return syntax_command_collection
    End Function
End Module
