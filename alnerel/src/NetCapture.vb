''' <summary>
''' Builds the option list for a network capture command: eleven input items followed by a help
''' item, in a collection marked as the end of a branch. Each item comes from
''' InitializeMyCommandItem and receives a display name, a switch or dependency list, an input
''' control, and the shared group background colour. It is then appended by growing the array one
''' slot at a time. Two counters run in step: idx gives each item's slot and Index, and sp gives its
''' syntax position. Count is written once, after the help item.
''' </summary>
Module NetCapture

    Function InitializeNetCaptureData() As MyCommandItemCollection
        Dim cic As New MyCommandItemCollection
        Dim miData As MyCommandItem = Nothing
        Dim idx As Integer = -1
        ' sp starts at 2 and is incremented before each use, so with idx starting at -1 the first
        ' item takes slot 0 and syntax position 3, and the help item ends at slot 11 and position
        ' 14.
        Dim sp As Integer = 2

        ' False here, unlike the top-level net menu; no item in this list sets a
        ' SubCommandsCollection, which fits IsEndOfBranch being True.
        cic.ExtractDataOfSelectedItemOnly = False
        cic.IsEndOfBranch = True
        cic.CurrentlySelectedItemIndex = -1

        miData = New MyCommandItem

        miData = InitializeMyCommandItem()
        idx += 1 : sp += 1
        miData.Index = idx
        miData.DisplayName = "Buffer Size (Megabytes)"
        miData.Switch = "/b:"
        miData.InputControlType = InputControlTypeEnum.TextBox
        ' The switch ends in a colon and the item is flagged to join its text value to the
        ' preceding text, a pattern shared by every colon-terminated switch below.
        miData.ConcatenateTextValueToPrevText = True
        miData.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        miData.SyntaxPosition = sp
        ' ReDim Preserve grows the array to bound idx while keeping earlier entries, then stores
        ' the finished item in the new last slot; this repeats for every item.
        ReDim Preserve cic.Item(idx) : cic.Item(idx) = miData

        miData = InitializeMyCommandItem()
        idx += 1 : sp += 1
        miData.Index = idx
        miData.DisplayName = "Trigger Type (To Stop Capturing)"
        miData.Switch = "/t"
        miData.InputControlType = InputControlTypeEnum.ComboBox
        ' The combo box array is sized to bound 4, and Count 5 is set by hand, in the same way as
        ' the top-level menu; each entry pairs a display name with a short switch code.
        ReDim miData.ComboBoxItems.Item(4) : miData.ComboBoxItems.Count = 5
        miData.ComboBoxItems.Item(0).DisplayName = "Buffer" : miData.ComboBoxItems.Item(0).Switch = "b"
        miData.ComboBoxItems.Item(1).DisplayName = "Buffer then Pattern" : miData.ComboBoxItems.Item(1).Switch = "bp"
        miData.ComboBoxItems.Item(2).DisplayName = "No trigger" : miData.ComboBoxItems.Item(2).Switch = "n"
        miData.ComboBoxItems.Item(3).DisplayName = "Pattern" : miData.ComboBoxItems.Item(3).Switch = "p"
        miData.ComboBoxItems.Item(4).DisplayName = "Pattern then Buffer" : miData.ComboBoxItems.Item(4).Switch = "pb"
        miData.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        miData.SyntaxPosition = sp
        ReDim Preserve cic.Item(idx) : cic.Item(idx) = miData

        miData = InitializeMyCommandItem()
        idx += 1 : sp += 1
        miData.Index = idx
        miData.DisplayName = "Trigger At Buffer Size (%)"
        ' No Switch is assigned to this item; its DependencyPolicies list has three
        ' comma-separated entries, each pairing the /t switch with one of the combo codes b, bp
        ' and pb, which are the trigger types that name the buffer.
        miData.DependencyPolicies = "/t b^14~24,/t bp^14~24,/t pb^14~24"
        miData.InputControlType = InputControlTypeEnum.TextBox
        miData.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        miData.SyntaxPosition = sp
        ReDim Preserve cic.Item(idx) : cic.Item(idx) = miData

        miData = InitializeMyCommandItem()
        idx += 1 : sp += 1
        miData.Index = idx
        miData.DisplayName = "Trigger At Hex Offset From Start Of Frame"
        ' Same shape as the buffer-size policy, but the entries are for the pattern-based trigger
        ' types.
        miData.DependencyPolicies = "/t P^14~24,/t bp^14~24,/t pb^14~24"
        miData.InputControlType = InputControlTypeEnum.TextBox
        miData.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        miData.SyntaxPosition = sp
        ReDim Preserve cic.Item(idx) : cic.Item(idx) = miData

        miData = InitializeMyCommandItem()
        idx += 1 : sp += 1
        miData.Index = idx
        miData.DisplayName = "Trigger When Hex Pattern Is Matched"
        miData.DependencyPolicies = "/t P^14~24,/t bp^14~24,/t pb^14~24"
        miData.InputControlType = InputControlTypeEnum.TextBox
        miData.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        miData.SyntaxPosition = sp
        ReDim Preserve cic.Item(idx) : cic.Item(idx) = miData

        miData = InitializeMyCommandItem()
        idx += 1 : sp += 1
        miData.Index = idx
        miData.DisplayName = "Filter File"
        miData.Switch = "/f:"
        miData.InputControlType = InputControlTypeEnum.TextBox
        miData.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        miData.AutoQuote = True
        ' Uses the standard description|pattern form of a file dialog filter, so the browse list
        ' shows only .cf files.
        miData.FileFilterString = "Network Monitor capture filter files(*.cf)|*.cf"
        miData.ConcatenateTextValueToPrevText = True
        miData.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        miData.SyntaxPosition = sp
        ReDim Preserve cic.Item(idx) : cic.Item(idx) = miData

        miData = InitializeMyCommandItem()
        idx += 1 : sp += 1
        miData.Index = idx
        miData.DisplayName = "Capture File"
        miData.Switch = "/c:"
        miData.InputControlType = InputControlTypeEnum.TextBox
        ' Browses with a save dialog instead of an open dialog, and no FileFilterString is
        ' assigned here.
        miData.BrowseDialogType = BrowseDialogTypeStruct.FileSave
        miData.AutoQuote = True
        miData.ConcatenateTextValueToPrevText = True
        miData.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        miData.SyntaxPosition = sp
        ReDim Preserve cic.Item(idx) : cic.Item(idx) = miData

        miData = InitializeMyCommandItem()
        idx += 1 : sp += 1
        miData.Index = idx
        miData.DisplayName = "Capture For Length Of Time (HH:MM:SS)"
        miData.Switch = "/l:"
        miData.InputControlType = InputControlTypeEnum.TextBox
        miData.ConcatenateTextValueToPrevText = True
        miData.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        miData.SyntaxPosition = sp
        ReDim Preserve cic.Item(idx) : cic.Item(idx) = miData

        miData = InitializeMyCommandItem()
        idx += 1 : sp += 1
        miData.Index = idx
        miData.DisplayName = "Remove Net Cap Instance Of Network Monitor Driver"
        miData.Switch = "/remove"
        ' A check box with a bare switch and no concatenation flag, unlike the colon-terminated
        ' text items around it.
        miData.InputControlType = InputControlTypeEnum.CheckBox
        miData.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        miData.SyntaxPosition = sp
        ReDim Preserve cic.Item(idx) : cic.Item(idx) = miData

        miData = InitializeMyCommandItem()
        idx += 1 : sp += 1
        miData.Index = idx
        miData.DisplayName = "Location Of Temporary Capture Files"
        miData.Switch = "/tcf:"
        miData.InputControlType = InputControlTypeEnum.TextBox
        miData.BrowseDialogType = BrowseDialogTypeStruct.Folder
        miData.AutoQuote = True
        miData.ConcatenateTextValueToPrevText = True
        miData.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        miData.SyntaxPosition = sp
        ReDim Preserve cic.Item(idx) : cic.Item(idx) = miData

        miData = InitializeMyCommandItem()
        idx += 1 : sp += 1
        miData.Index = idx
        miData.DisplayName = "NIC Index Number For This Computer"
        miData.Switch = "/n:"
        miData.InputControlType = InputControlTypeEnum.TextBox
        miData.BrowseDialogType = BrowseDialogTypeStruct.Folder
        miData.AutoQuote = True
        miData.ConcatenateTextValueToPrevText = True
        miData.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        miData.SyntaxPosition = sp
        ReDim Preserve cic.Item(idx) : cic.Item(idx) = miData

        'Add Default Help Item
        Dim hiData As New MyCommandItem
        ' The help item is created with New instead of InitializeMyCommandItem, so only the fields
        ' set below differ from the type's own defaults; it always comes last, after the eleven
        ' options.
        idx += 1 : sp += 1
        hiData.Index = idx
        hiData.DisplayName = "Help"
        hiData.Switch = "/?"
        hiData.ExecuteOnDBLClick = True
        hiData.PermanentBgColor = globalHelpItemBackgroundColoR_
        hiData.IsHelpItem = True
        hiData.SyntaxPosition = sp
        ReDim Preserve cic.Item(idx) : cic.Item(idx) = hiData
        ' Count is set only here, from the final idx: 11 + 1 = 12; any item appended after this
        ' line would need Count moved below it.
        cic.Count = idx + 1

        Return cic
    End Function

End Module
