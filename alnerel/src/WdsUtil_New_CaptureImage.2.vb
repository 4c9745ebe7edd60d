''' <summary>
''' Builds the switch list for the capture-image subcommand: thirteen entries, each a checkbox, text
''' box or help item with its own switch text, colour group and command-line position. Entries are
''' appended one at a time by growing the Item array with ReDim Preserve, and tmpCount serves as
''' both the new upper bound and the entry's Index, so the two stay equal as long as entries are
''' added in order. The starting position comes from the shared globalNextSyntaxPosition_, which
''' this function raises by 1. A local copy then climbs by one for every entry but the last, and the
''' shared counter is not moved again.
''' </summary>
Module WdsUtil_New_CaptureImage
    Public Function InitializeWdsUtilNewCaptureImageData() As MyCommandItemCollection

        Dim syntax_command_collection As New MyCommandItemCollection
        syntax_command_collection.ExtractDataOfSelectedItemOnly = False  'get all the data in the &combo collection
        syntax_command_collection.IsEndOfBranch = True ' this way it won't look else where for other combo collection data  even if present, like defined in binary data file
        syntax_command_collection.CurrentlySelectedItemIndex = -1

        ' Every entry below reassigns this variable from InitializeMyCommandItem before setting
        ' its fields, so the value created by New here is never stored.
        Dim syntax_control_item As New MyCommandItem
        ' Starting at -1 makes the first increment give index 0.
        Dim tmpCount As Integer = -1

        globalNextSyntaxPosition_ += 1  'this one taken by 'WdsUtil' syntax and is at 1
        ' Worked through with the counter at 4 on entry, as the parent leaves it: it becomes 5,
        ' the two checkboxes push the local copy to 7 without using it, Image gets 8, Server 9,
        ' Friendly Name 10 and Description 11, Architecture uses up 12, and the rest run on to
        ' SpecificUser at 17.
        Dim tmpCurrentPosition As Integer = globalNextSyntaxPosition_
        '-----adding sub item command  --------
        syntax_control_item = InitializeMyCommandItem()
        tmpCount += 1
        ' Progress and Verbose still advance tmpCurrentPosition although they take fixed
        ' positions, so the first entry that uses it lands three past the shared counter.
        tmpCurrentPosition += 1
        syntax_control_item.Index = tmpCount
        syntax_control_item.DisplayName = "Display progress status"
        syntax_control_item.Switch = "/Progress"
        ' 65 is also the group index of the /Progress entry in each of the other subcommand
        ' builders here, as 66 is for /Verbose and 67 for /Server:.
        syntax_control_item.SharedValuesGroupIndex = 65
        syntax_control_item.InputControlType = csCheckBoxTypeInputControl
        syntax_control_item.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        ' A literal 2 instead of tmpCurrentPosition keeps this switch at the same position
        ' whatever base the parent hands out; /Verbose uses 3 the same way.
        syntax_control_item.SyntaxPosition = 2
        ' ReDim Preserve grows the array by one and keeps the earlier entries, so after each step
        ' the array length equals tmpCount + 1.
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
        syntax_control_item.DisplayName = "Capture image name "
        syntax_control_item.Switch = "/Image:"
        syntax_control_item.InputControlType = csTextBoxTypeInputControl
        ' Six entries here set IsRequired: Image, Friendly Name, Architecture, both boot image
        ' entries and the image file name.
        syntax_control_item.IsRequired = True
        syntax_control_item.AutoQuote = True
        syntax_control_item.ConcatenateTextValueToPrevText = True
        ' Colour groups follow the kind of entry: group 3 for the two checkboxes, group 2 for the
        ' read-only Architecture entry, and group 1 for every editable text entry.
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
        syntax_control_item.Switch = "/Server:"
        ' Server name is optional here, with no IsRequired, and shares group index 67 with the
        ' other builders' /Server: entries.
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
        ' The local position is advanced even for this entry, which gets -1 below. Its number (12
        ' in the example above) is left unused rather than shifting later entries down by one.
        tmpCurrentPosition += 1
        syntax_control_item.Index = tmpCount
        syntax_control_item.DisplayName = "Architecture  - assigned automatically"
        syntax_control_item.Switch = "/Architecture:"
        syntax_control_item.InputControlType = csTextBoxTypeInputControl
        ' The entry is both read-only and required while its position is -1.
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
        ' The two boot image entries identify the existing boot image that, per the parent entry's
        ' description, the capture image is made from; both are required.
        syntax_control_item.DisplayName = "boot image name "
        syntax_control_item.Switch = "/Bootimagename:"
        syntax_control_item.InputControlType = csTextBoxTypeInputControl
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
        syntax_control_item.DisplayName = "Boot image file name "
        syntax_control_item.Switch = "/Bootimagefilename:"
        syntax_control_item.InputControlType = csTextBoxTypeInputControl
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
        syntax_control_item.DisplayName = "Image Group name "
        syntax_control_item.Switch = "/ImageGroup:"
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
        syntax_control_item.DisplayName = "Image file name "
        syntax_control_item.Switch = "/Filename:"
        syntax_control_item.InputControlType = csTextBoxTypeInputControl
        syntax_control_item.IsRequired = True
        ' FileSave here, where the discover-image and multicast builders give their /Filename:
        ' entry FileOpen.
        syntax_control_item.BrowseDialogType = BrowseDialogTypeStruct.FileSave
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
        ' Help is the only entry that does not advance tmpCurrentPosition, so it shares its
        ' position with SpecificUser just before it (17 in the example above).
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

        ' Count is set once, after the last ReDim, from the final index: 12 + 1 = 13 entries.
        syntax_command_collection.Count = tmpCount + 1
        Return syntax_command_collection
    End Function
End Module
