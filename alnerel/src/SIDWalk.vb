''' <summary>
''' Builds the option list for SIDWalk as a MyCommandItemCollection: a required profile-file field,
''' a dry-run check box, a folder field combined with a check box, four scan check boxes, a log-file
''' field and a help item at the end. Each block fills tmpItem, grows the Item array by one slot and
''' stores the item there. ItemNumber gives each item its Index and its slot. ItemOrdinal gives each
''' item its SyntaxPosition. Every item except help uses the group 1 background, and Count is set
''' after the last item.
''' </summary>
Module SIDWalk
''' <summary>
''' Returns a new collection on each call. The result depends only on the blocks below and on what
''' InitializeMyCommandItem supplies.
''' </summary>
Public Function InitializeSIDWalkData() As MyCommandItemCollection
    Dim this As New MyCommandItemCollection
    With this
        'Default values for the collection
        .ExtractDataOfSelectedItemOnly = False
        .IsEndOfBranch = True
        .CurrentlySelectedItemIndex = -1 'Not used because the command does not support whatif

        'Initialuze the individual items in the collection
        Dim tmpItem As New MyCommandItem
        ' Starts at -1 so the first item is Index 0 and sits in slot 0; every later block adds one
        ' before it stores its item.
        Dim ItemNumber As Integer = -1
        ' Starts at 2 so SyntaxPosition runs from 3 for the profile files to 11 for help, in the
        ' order the blocks appear.
        Dim ItemOrdinal As Integer = 2

        With tmpItem
            'Name of the profile file(s). You can include * & ? in the file name(s)
            tmpItem = InitializeMyCommandItem()
            ItemNumber += 1
            ItemOrdinal += 1
            .Index = ItemNumber
            .DisplayName = "Profile File(s)"
            .IsRequired = True
            ' AutoQuote is set on each item here that takes a path: the profile files, the /f
            ' folder and the /l log file.
            .AutoQuote = True
            .InputControlType = InputControlTypeEnum.TextBox
            ' Each path item gets its own BrowseDialogType: FileOpen for profile files to read,
            ' Folder for /f, FileSave for the log.
            .BrowseDialogType = BrowseDialogTypeStruct.FileOpen
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = ItemOrdinal
            ' The array grows by exactly one slot per item, and Preserve keeps the items stored
            ' before. With ItemNumber 0 it holds one slot.
            ReDim Preserve this.Item(ItemNumber)
            this.Item(ItemNumber) = tmpItem

            ' Test Mode
            'sdwalk /t 
            tmpItem = InitializeMyCommandItem()
            ItemNumber += 1
            ItemOrdinal += 1
            .Index = ItemNumber
            .DisplayName = "Test/Dry Run"
            ' A plain CheckBox with only a switch, and not required; /r, /s, /p and /g below
            ' follow the same pattern.
            .Switch = "/t"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = ItemOrdinal
            ReDim Preserve this.Item(ItemNumber)
            this.Item(ItemNumber) = tmpItem

            'Scan NTFS Files        
            'sdwalk /f [Security Descriptor handling]
            tmpItem = InitializeMyCommandItem()
            ItemNumber += 1
            ItemOrdinal += 1
            .Index = ItemNumber
            .DisplayName = "Scan NTFS File(s)"
            .Switch = "/f"
            .AutoQuote = True
            ' Only /f uses TextAndCheckBox, pairing the switch with a folder picked
            ' through the Folder browse dialog.
            .InputControlType = InputControlTypeEnum.TextAndCheckBox
            .BrowseDialogType = BrowseDialogTypeStruct.Folder
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = ItemOrdinal
            ReDim Preserve this.Item(ItemNumber)
            this.Item(ItemNumber) = tmpItem


            ' Scan Registry
            'sdwalk [-r]
            tmpItem = InitializeMyCommandItem()
            ItemNumber += 1
            ItemOrdinal += 1
            .Index = ItemNumber
            .DisplayName = "Scan Registry"
            ' The switch here is written as /r, in the same slash form as the other switches in
            ' this list.
            .Switch = "/r"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = ItemOrdinal
            ReDim Preserve this.Item(ItemNumber)
            this.Item(ItemNumber) = tmpItem

            'Scan File Shares        
            'sdwalk /s [Security Descriptor handling]
            tmpItem = InitializeMyCommandItem()
            ItemNumber += 1
            ItemOrdinal += 1
            .Index = ItemNumber
            .DisplayName = "Scan File Shares"
            .Switch = "/s"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = ItemOrdinal
            ReDim Preserve this.Item(ItemNumber)
            this.Item(ItemNumber) = tmpItem

            'Scan Printer Shares        
            'sdwalk /p [Security Descriptor handling]
            tmpItem = InitializeMyCommandItem()
            ItemNumber += 1
            ItemOrdinal += 1
            .Index = ItemNumber
            .DisplayName = "Scan Printer Shares"
            .Switch = "/p"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = ItemOrdinal
            ReDim Preserve this.Item(ItemNumber)
            this.Item(ItemNumber) = tmpItem

            'Scan Local Groups        
            'sdwalk /g [Security Descriptor handling]
            tmpItem = InitializeMyCommandItem()
            ItemNumber += 1
            ItemOrdinal += 1
            .Index = ItemNumber
            .DisplayName = "Scan Local Groups"
            .Switch = "/g"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = ItemOrdinal
            ReDim Preserve this.Item(ItemNumber)
            this.Item(ItemNumber) = tmpItem

            'Generate Conversion Log                            
            'sdwalk /l:logfilename
            tmpItem = InitializeMyCommandItem()
            ItemNumber += 1
            ItemOrdinal += 1
            .Index = ItemNumber
            .DisplayName = "Generate Converter Log File "
            ' The log item is a TextBox paired with a FileSave dialog, so a path can be typed or
            ' picked, and it is quoted automatically.
            .Switch = "/l"
            .AutoQuote = True
            .InputControlType = InputControlTypeEnum.TextBox
            .BrowseDialogType = BrowseDialogTypeStruct.FileSave
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = ItemOrdinal
            ReDim Preserve this.Item(ItemNumber)
            this.Item(ItemNumber) = tmpItem


            'help
            Dim HelpItem As New MyCommandItem
            ItemNumber += 1
            ItemOrdinal += 1
            HelpItem.Index = ItemNumber
            HelpItem.DisplayName = "Help"
            HelpItem.Switch = "/?"
            HelpItem.ExecuteOnDBLClick = True
            HelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
            HelpItem.IsHelpItem = True
            HelpItem.SyntaxPosition = ItemOrdinal
            ReDim Preserve this.Item(ItemNumber)
            this.Item(ItemNumber) = HelpItem

            'Total count
            this.Count = ItemNumber + 1
        End With
    End With
    ' Count was set to ItemNumber + 1 = 9, which matches the array length after the nine ReDim
    ' Preserve steps.
    InitializeSIDWalkData = this
End Function
End Module
