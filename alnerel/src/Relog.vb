''' <summary>
''' Builds the option list for the relog command as a MyCommandItemCollection with IsEndOfBranch
''' set. It is called from the root list in PerformanceMonitoring, which resets
''' globalNextSyntaxPosition_ to 1 just before. The initializer advances that global once and
''' numbers its own items from a local copy, so the option order is fixed by the order of the blocks
''' below. Each option is built in newObj, given an Index and SyntaxPosition, and copied into a
''' freshly grown slot of Item; the list ends with a help entry.
''' </summary>
Module Relog


    ''' <summary>
    ''' Returns a new collection each call; afterwards globalNextSyntaxPosition_ is one higher than
    ''' on entry, since the global is advanced only once and item positions come from the local
    ''' counter.
    ''' </summary>
    Public Function InitializeRelogData() As MyCommandItemCollection
        Dim newCommandItemCollection As New MyCommandItemCollection
        ' False here, unlike the root level, which sets this flag to True.
        newCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        newCommandItemCollection.IsEndOfBranch = True
        newCommandItemCollection.CurrentlySelectedItemIndex = -1
        ' newObj is reassigned at the top of every block, so each option starts from the value
        ' InitializeMyCommandItem returns rather than from the previous option's fields; the New
        ' here is replaced before it is ever stored.
        Dim newObj As New MyCommandItem
        Dim counterIndex As Integer = -1
        ' Advancing the global before reading it gives this list a base one above the caller's
        ' root position: with the root's reset to 1, the base is 2.
        globalNextSyntaxPosition_ += 1
        With newCommandItemCollection
            ' counterSyntaxPosition is incremented before each option, so the first option gets
            ' base + 1, which is 3, and each later option one more; the thirteen options end at
            ' 15.
            Dim counterSyntaxPosition As Integer = globalNextSyntaxPosition_

            'Performance log file(s)
            newObj = InitializeMyCommandItem()
            counterIndex += 1
            counterSyntaxPosition += 1
            newObj.Index = counterIndex
            newObj.DisplayName = "Performance log file(s)"
            newObj.InputControlType = InputControlTypeEnum.TextBox
            newObj.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
            ' The log file is the only required option and has no Switch; it is also the only item
            ' coloured with group 3, while every other non-help option uses group 1.
            newObj.IsRequired = True
            newObj.AutoQuote = True
            newObj.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            newObj.SyntaxPosition = counterSyntaxPosition
            ReDim Preserve .Item(counterIndex)
            .Item(counterIndex) = newObj

            'Append output to existing binary file
            newObj = InitializeMyCommandItem()
            counterIndex += 1
            counterSyntaxPosition += 1
            newObj.Index = counterIndex
            newObj.DisplayName = "Append output to existing binary file"
            newObj.Switch = "-a"
            newObj.InputControlType = InputControlTypeEnum.CheckBox
            newObj.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            newObj.SyntaxPosition = counterSyntaxPosition
            ReDim Preserve .Item(counterIndex)
            .Item(counterIndex) = newObj

            'counter path to log
            newObj = InitializeMyCommandItem()
            counterIndex += 1
            counterSyntaxPosition += 1
            newObj.Index = counterIndex
            newObj.DisplayName = "counter path to log"
            newObj.Switch = "-c"
            newObj.InputControlType = InputControlTypeEnum.TextBox
            newObj.BrowseDialogType = BrowseDialogTypeStruct.Folder
            newObj.AutoQuote = True
            newObj.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            newObj.SyntaxPosition = counterSyntaxPosition
            ReDim Preserve .Item(counterIndex)
            .Item(counterIndex) = newObj

            'counters filter File
            newObj = InitializeMyCommandItem()
            counterIndex += 1
            counterSyntaxPosition += 1
            newObj.Index = counterIndex
            newObj.DisplayName = "counters filter File"
            newObj.Switch = "-cf"
            newObj.InputControlType = InputControlTypeEnum.TextBox
            newObj.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
            newObj.AutoQuote = True
            newObj.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            newObj.SyntaxPosition = counterSyntaxPosition
            ReDim Preserve .Item(counterIndex)
            .Item(counterIndex) = newObj

            'Output file format
            newObj = InitializeMyCommandItem()
            counterIndex += 1
            counterSyntaxPosition += 1
            newObj.Index = counterIndex
            newObj.DisplayName = "Output file format"
            newObj.Switch = "-f"
            newObj.ForceTextValueColorToSwitchColor = True
            newObj.InputControlType = InputControlTypeEnum.ComboBox
            ' IncrementComboIndex is called once with True arguments before the entries are added,
            ' and each SetComboBoxData call takes its index argument from a further call with
            ' False arguments; the entries go in as CSV, TSV, BIN, SQL.
            IncrementComboIndex(True, True)
            SetComboBoxData(newObj.ComboBoxItems, "comma-Separated value", "CSV", IncrementComboIndex(False, False))
            SetComboBoxData(newObj.ComboBoxItems, "tab-Separated value", "TSV", IncrementComboIndex(False, False))
            SetComboBoxData(newObj.ComboBoxItems, "Binary", "BIN", IncrementComboIndex(False, False))
            SetComboBoxData(newObj.ComboBoxItems, "structured query language", "SQL", IncrementComboIndex(False, False))
            newObj.AutoQuote = True
            newObj.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            newObj.SyntaxPosition = counterSyntaxPosition
            ReDim Preserve .Item(counterIndex)
            .Item(counterIndex) = newObj

            'write every nth record Only
            newObj = InitializeMyCommandItem()
            counterIndex += 1
            counterSyntaxPosition += 1
            newObj.Index = counterIndex
            newObj.DisplayName = "write every nth record Only"
            newObj.Switch = "-t"
            newObj.InputControlType = InputControlTypeEnum.TextBox
            newObj.AutoQuote = True
            newObj.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            newObj.SyntaxPosition = counterSyntaxPosition
            ReDim Preserve .Item(counterIndex)
            .Item(counterIndex) = newObj

            'Output file path \ SQL database
            newObj = InitializeMyCommandItem()
            counterIndex += 1
            counterSyntaxPosition += 1
            newObj.Index = counterIndex
            newObj.DisplayName = "Output file path / SQL database"
            newObj.Switch = "-o"
            newObj.InputControlType = InputControlTypeEnum.TextBox
            newObj.BrowseDialogType = BrowseDialogTypeStruct.FileOpen_Folder
            newObj.AutoQuote = True
            newObj.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            newObj.SyntaxPosition = counterSyntaxPosition
            ReDim Preserve .Item(counterIndex)
            .Item(counterIndex) = newObj

            'first record Begin time
            newObj = InitializeMyCommandItem()
            counterIndex += 1
            counterSyntaxPosition += 1
            newObj.Index = counterIndex
            newObj.DisplayName = "first record Begin time"
            newObj.Switch = "-b"
            newObj.InputControlType = InputControlTypeEnum.TextBox
            newObj.AutoQuote = True
            newObj.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            newObj.SyntaxPosition = counterSyntaxPosition
            ReDim Preserve .Item(counterIndex)
            .Item(counterIndex) = newObj

            ' last record end time
            newObj = InitializeMyCommandItem()
            counterIndex += 1
            counterSyntaxPosition += 1
            newObj.Index = counterIndex
            newObj.DisplayName = "last record end time"
            newObj.Switch = "-e"
            newObj.InputControlType = InputControlTypeEnum.TextBox
            newObj.AutoQuote = True
            newObj.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            newObj.SyntaxPosition = counterSyntaxPosition
            ReDim Preserve .Item(counterIndex)
            .Item(counterIndex) = newObj

            'command options configuration file
            newObj = InitializeMyCommandItem()
            counterIndex += 1
            counterSyntaxPosition += 1
            newObj.Index = counterIndex
            newObj.DisplayName = "command options configuration file"
            newObj.Switch = "-config"
            newObj.InputControlType = InputControlTypeEnum.TextBox
            newObj.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
            newObj.AutoQuote = True
            newObj.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            newObj.SyntaxPosition = counterSyntaxPosition
            ReDim Preserve .Item(counterIndex)
            .Item(counterIndex) = newObj

            'List counters in input file
            newObj = InitializeMyCommandItem()
            counterIndex += 1
            counterSyntaxPosition += 1
            newObj.Index = counterIndex
            newObj.DisplayName = "List counters in input file"
            newObj.Switch = "-q"
            ' The three check box options (-a, -q, -y) set no AutoQuote or browse type, unlike
            ' every text box and combo option here, each of which sets AutoQuote.
            newObj.InputControlType = InputControlTypeEnum.CheckBox
            newObj.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            newObj.SyntaxPosition = counterSyntaxPosition
            ReDim Preserve .Item(counterIndex)
            .Item(counterIndex) = newObj

            'Answer yes to all prompts
            newObj = InitializeMyCommandItem()
            counterIndex += 1
            counterSyntaxPosition += 1
            newObj.Index = counterIndex
            newObj.DisplayName = "Answer yes to all prompts"
            newObj.Switch = "-y"
            newObj.InputControlType = InputControlTypeEnum.CheckBox
            newObj.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            newObj.SyntaxPosition = counterSyntaxPosition
            ReDim Preserve .Item(counterIndex)
            .Item(counterIndex) = newObj

            ' The help entry is built with New rather than InitializeMyCommandItem, so it holds
            ' only the type's own defaults plus the fields set here: switch -?, run on
            ' double-click, help colour and IsHelpItem.
            newObj = New MyCommandItem
            counterIndex += 1
            counterSyntaxPosition += 1
            newObj.Index = counterIndex
            newObj.DisplayName = "Help"
            newObj.Switch = "-?"
            newObj.ExecuteOnDBLClick = True
            newObj.PermanentBgColor = globalHelpItemBackgroundColoR_
            newObj.IsHelpItem = True
            ' As the last option it takes the highest position, 15 when the base is 2.
            newObj.SyntaxPosition = counterSyntaxPosition
            ReDim Preserve .Item(counterIndex)
            .Item(counterIndex) = newObj

            ' Count is set by hand from the last index: 12 after thirteen options, so Count is 13.
            ' A block added without its counterIndex increment would overwrite the previous slot.
            .Count = counterIndex + 1

        End With
        ' Returned through the function name; the caller stores it as the Re-log entry's
        ' SubCommandsCollection.
        InitializeRelogData = newCommandItemCollection

    End Function
End Module
