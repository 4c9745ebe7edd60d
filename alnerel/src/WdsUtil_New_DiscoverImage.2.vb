''' <summary>
''' Builds the switch list for the discover-image subcommand: twelve entries for checkboxes, text
''' boxes and help, each with a switch, colour group and command-line position. The layout follows
''' the capture-image builder, with no image name, boot image or image group entries and with
''' timeout and disk-configuration switches added. The shared globalNextSyntaxPosition_ is raised by
''' 1 to give the base. A local copy then advances once for each entry but Help. The array grows by
''' ReDim Preserve, with tmpCount as both upper bound and Index.
''' </summary>
Module WdsUtil_New_DiscoverImage
    Public Function InitializeWdsUtilNewDiscoverImageData() As MyCommandItemCollection

        Dim syntax_command_collection As New MyCommandItemCollection
        syntax_command_collection.ExtractDataOfSelectedItemOnly = False  'get all the data in the &combo collection
        syntax_command_collection.IsEndOfBranch = True ' this way it won't look else where for other combo collection data  even if present, like defined in binary data file
        syntax_command_collection.CurrentlySelectedItemIndex = -1

        ' Each entry below replaces this value with the result of InitializeMyCommandItem before
        ' filling it in, so this New value is never stored.
        Dim syntax_control_item As New MyCommandItem
        ' -1 so that the first increment yields index 0.
        Dim tmpCount As Integer = -1

        globalNextSyntaxPosition_ += 1  'this one taken by 'WdsUtil' syntax and is at 1
        ' With the counter at 4 on entry it becomes 5. After the two checkboxes the local copy is
        ' 7, so Server gets 8, Friendly Name 9, Description 10, Architecture uses up 11, then
        ' Filename 12, SpecificUser 13, TimeoutTime 14, KeepDiskConfig 15 and ResetDiskConfig 16.
        Dim tmpCurrentPosition As Integer = globalNextSyntaxPosition_
        '-----adding sub item command  --------
        syntax_control_item = InitializeMyCommandItem()
        tmpCount += 1
        tmpCurrentPosition += 1
        syntax_control_item.Index = tmpCount
        syntax_control_item.DisplayName = "Display progress status"
        syntax_control_item.Switch = "/Progress"
        ' The same group indexes 65, 66 and 67 are given to /Progress, /Verbose and /Server: in
        ' every subcommand builder here.
        syntax_control_item.SharedValuesGroupIndex = 65
        syntax_control_item.InputControlType = csCheckBoxTypeInputControl
        syntax_control_item.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        ' Fixed at 2 rather than taken from tmpCurrentPosition, so the switch keeps its place
        ' whatever base is handed out; the local copy is still advanced above.
        syntax_control_item.SyntaxPosition = 2
        ' Growing by one with Preserve keeps the earlier entries; tmpCount must equal the new
        ' upper bound for the assignment below to land in the new slot.
        ReDim Preserve syntax_command_collection.Item(tmpCount)
        syntax_command_collection.Item(tmpCount) = syntax_control_item      'set the structure 

        '-----adding sub item command  --------
        syntax_control_item = InitializeMyCommandItem()
        tmpCount += 1
        tmpCurrentPosition += 1
        syntax_control_item.Index = tmpCount
        syntax_control_item.DisplayName = "Display verbose output"
        syntax_control_item.Switch = "/Verbose"
        syntax_control_item.SharedValuesGroupIndex = 66
        syntax_control_item.InputControlType = csCheckBoxTypeInputControl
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
        syntax_control_item.Switch = "/Server:"
        ' Server name stays optional here, as in the capture-image list.
        syntax_control_item.SharedValuesGroupIndex = 67
        syntax_control_item.InputControlType = csTextBoxTypeInputControl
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
        syntax_control_item.Switch = "/FriendlyName:"
        syntax_control_item.InputControlType = csTextBoxTypeInputControl
        ' Friendly Name, Architecture and Filename are the only required entries in this list.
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
        syntax_control_item.Switch = "/Description:"
        syntax_control_item.InputControlType = csTextBoxTypeInputControl
        syntax_control_item.AutoQuote = True
        syntax_control_item.ConcatenateTextValueToPrevText = True
        syntax_control_item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        syntax_control_item.SyntaxPosition = tmpCurrentPosition
        ReDim Preserve syntax_command_collection.Item(tmpCount)
        syntax_command_collection.Item(tmpCount) = syntax_control_item      'set the structure 

        '-----adding sub item command  --------
        syntax_control_item = InitializeMyCommandItem()
        tmpCount += 1
        ' Advanced although this entry's position is -1, so its number (11 in the example above)
        ' is skipped and the following entries keep their places.
        tmpCurrentPosition += 1
        syntax_control_item.Index = tmpCount
        syntax_control_item.DisplayName = "Architecture  - assigned automatically"
        syntax_control_item.Switch = "/Architecture:"
        syntax_control_item.InputControlType = csTextBoxTypeInputControl
        ' Read-only and required at once, with position -1.
        syntax_control_item.IsReadOnly = True
        syntax_control_item.IsRequired = True
        syntax_control_item.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        syntax_control_item.AutoQuote = True
        syntax_control_item.SyntaxPosition = -1     ' -1 = do not add at all 
        syntax_control_item.ConcatenateTextValueToPrevText = True
        ReDim Preserve syntax_command_collection.Item(tmpCount)
        syntax_command_collection.Item(tmpCount) = syntax_control_item      'set the structure 


        '-----adding sub item command  --------
        syntax_control_item = InitializeMyCommandItem()
        tmpCount += 1
        tmpCurrentPosition += 1
        syntax_control_item.Index = tmpCount
        syntax_control_item.DisplayName = "Image file name "
        syntax_control_item.Switch = "/Filename:"
        syntax_control_item.InputControlType = csTextBoxTypeInputControl
        syntax_control_item.IsRequired = True
        ' FileOpen here, whereas the capture-image builder's /Filename: entry uses FileSave.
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
        syntax_control_item.DisplayName = "SpecificUser"
        syntax_control_item.Switch = "/SpecificUser:"
        syntax_control_item.InputControlType = csTextBoxTypeInputControl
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
        syntax_control_item.DisplayName = "TimeoutTime"
        ' TimeoutTime is a free text box with AutoQuote; nothing here restricts the value to a
        ' number.
        syntax_control_item.Switch = "/TimeoutTime:"
        syntax_control_item.InputControlType = csTextBoxTypeInputControl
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
        syntax_control_item.DisplayName = "KeepDiskConfig"
        syntax_control_item.Switch = "/KeepDiskConfig"
        ' The two disk-configuration switches are checkboxes with no trailing colon and no
        ' AutoQuote. Unlike Progress and Verbose, they take group 1 colouring and positions from
        ' the running counter.
        syntax_control_item.InputControlType = csCheckBoxTypeInputControl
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
        syntax_control_item.DisplayName = "ResetDiskConfig"
        syntax_control_item.Switch = "/ResetDiskConfig"
        syntax_control_item.InputControlType = csCheckBoxTypeInputControl
        syntax_control_item.ConcatenateTextValueToPrevText = True
        syntax_control_item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        syntax_control_item.SyntaxPosition = tmpCurrentPosition
        ReDim Preserve syntax_command_collection.Item(tmpCount)
        syntax_command_collection.Item(tmpCount) = syntax_control_item      'set the structure 

        '-----adding sub item command  --------
        syntax_control_item = InitializeMyCommandItem()
        ' Help does not advance tmpCurrentPosition, so it shares its position with ResetDiskConfig
        ' (16 in the example above).
        tmpCount += 1
        syntax_control_item.Index = tmpCount
        syntax_control_item.DisplayName = "Help"
        syntax_control_item.Switch = "/?"
        syntax_control_item.ExecuteOnDBLClick = True
        syntax_control_item.PermanentBgColor = globalHelpItemBackgroundColoR_
        syntax_control_item.IsHelpItem = True
        syntax_control_item.SyntaxPosition = tmpCurrentPosition
        ReDim Preserve syntax_command_collection.Item(tmpCount)
        syntax_command_collection.Item(tmpCount) = syntax_control_item      'set the structure 

        ' Count is set from the final index once all entries are in: 11 + 1 = 12.
        syntax_command_collection.Count = tmpCount + 1
        Return syntax_command_collection
    End Function
End Module
