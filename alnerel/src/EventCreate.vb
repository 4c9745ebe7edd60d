''' <summary>
''' Builds the argument entries offered for the eventcreate command: eight switches in the same
''' order as the usage text, followed by a help entry. Each argument entry starts as a fresh value
''' from InitializeMyCommandItem. It is filled with its switch, input control, flags and background
''' colour, then appended to the collection's Item array, which grows one slot at a time. The shared
''' counter globalNextSyntaxPosition_ is advanced once per call and seeds a local position that
''' rises by one per entry. Count is set only after the last entry is stored.
''' </summary>
Module EventCreate
    ''' <Usage>
    ''' eventcreate [/s Remote System Name [/u Domain\User [/p password]]]
    '''     /l <EventLogname>
    '''     /t <SUCCESS|ERROR|WARNING|INFORMATION>
    '''     /so <EventSourceName>
    '''     /id <EventID>
    '''     /d <Description>
    ''' </Usage>
    Public Function InitializeEventCreateData() As MyCommandItemCollection
        Dim NewMyCommandItemCollection As New MyCommandItemCollection
        NewMyCommandItemCollection.ExtractDataOfSelectedItemOnly = False                ' This is false because we will be searching from the top.
        NewMyCommandItemCollection.IsEndOfBranch = True                                 ' End of the syntax tree
        NewMyCommandItemCollection.CurrentlySelectedItemIndex = -1                      ' No Command Item is currently selected
        ' dummyCommandItem is only a staging variable. Every block replaces it with a fresh value
        ' from InitializeMyCommandItem before filling it, so a setting such as IsRequired or
        ' AutoQuote on one entry cannot carry into the next.
        Dim dummyCommandItem As New MyCommandItem
        ' Starts at -1 because each block increments it before use, so the first entry lands in
        ' slot 0 and the help entry in slot 8.
        Dim headerIndex As Integer = -1
        ' '-----------------------------------------------------------------------------------------------------------------------------------'
        globalNextSyntaxPosition_ += 1
        ' The global counter was advanced just above and is copied here; only this local copy
        ' moves per entry, and it is not written back. If the global holds 5 on entry, it becomes
        ' 6, and the nine entries take positions 7 through 15, with /s first and help last.
        Dim commandSyntaxPosition As Integer = globalNextSyntaxPosition_
        dummyCommandItem = InitializeMyCommandItem()
        headerIndex += 1
        commandSyntaxPosition += 1
        dummyCommandItem.Index = headerIndex
        dummyCommandItem.DisplayName = "remote system"
        dummyCommandItem.Switch = "/s"
        dummyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        dummyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        dummyCommandItem.SyntaxPosition = commandSyntaxPosition
        ' ReDim Preserve resizes Item to exactly headerIndex + 1 slots while keeping the entries
        ' already stored, so the assignment on the next line always writes to the new last slot.
        ' The same two steps close every block below.
        ReDim Preserve NewMyCommandItemCollection.Item(headerIndex)
        NewMyCommandItemCollection.Item(headerIndex) = dummyCommandItem
        ' '-----------------------------------------------------------------------------------------------------------------------------------'
        dummyCommandItem = InitializeMyCommandItem()
        headerIndex += 1
        commandSyntaxPosition += 1
        dummyCommandItem.Index = headerIndex
        dummyCommandItem.DisplayName = "run as user"
        dummyCommandItem.Switch = "/u"
        dummyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        dummyCommandItem.BrowseDialogType = BrowseDialogTypeStruct.Users
        dummyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        dummyCommandItem.SyntaxPosition = commandSyntaxPosition
        ReDim Preserve NewMyCommandItemCollection.Item(headerIndex)
        NewMyCommandItemCollection.Item(headerIndex) = dummyCommandItem
        ' '-----------------------------------------------------------------------------------------------------------------------------------'
        dummyCommandItem = InitializeMyCommandItem()
        headerIndex += 1
        commandSyntaxPosition += 1
        dummyCommandItem.Index = headerIndex
        dummyCommandItem.DisplayName = "password"
        dummyCommandItem.Switch = "/p"
        ' The password entry carries a dependency policy that names the /u switch. The same string
        ' appears for /p in EventQuery and EventTriggers_Query, so a change to its format has to
        ' be made in every copy.
        dummyCommandItem.DependencyPolicies = "/u^14~24"
        dummyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        dummyCommandItem.IsPassword = True
        dummyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        dummyCommandItem.SyntaxPosition = commandSyntaxPosition
        ReDim Preserve NewMyCommandItemCollection.Item(headerIndex)
        NewMyCommandItemCollection.Item(headerIndex) = dummyCommandItem
        ' '-----------------------------------------------------------------------------------------------------------------------------------'
        dummyCommandItem = InitializeMyCommandItem()
        headerIndex += 1
        commandSyntaxPosition += 1
        dummyCommandItem.Index = headerIndex
        dummyCommandItem.DisplayName = "event log name"
        dummyCommandItem.Switch = "/l"
        dummyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        dummyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        dummyCommandItem.SyntaxPosition = commandSyntaxPosition
        ReDim Preserve NewMyCommandItemCollection.Item(headerIndex)
        NewMyCommandItemCollection.Item(headerIndex) = dummyCommandItem
        ' '-----------------------------------------------------------------------------------------------------------------------------------'
        dummyCommandItem = InitializeMyCommandItem()
        headerIndex += 1
        commandSyntaxPosition += 1
        dummyCommandItem.Index = headerIndex
        dummyCommandItem.DisplayName = "event type"
        dummyCommandItem.Switch = "/t"
        ' Event type is the only combo box in this list and one of three required entries,
        ' together with /id and /d. Each of its four choices passes an upper-case text and the
        ' same word in lower case.
        dummyCommandItem.InputControlType = InputControlTypeEnum.ComboBox
        dummyCommandItem.IsRequired = True
        IncrementComboIndex(True, True) ' reset the combobox index to Zero before calling this SetComboBoxData routine below
        ' The reset above has to happen before the first SetComboBoxData call. IncrementComboIndex
        ' is called once per choice and would otherwise keep counting from whichever combo box was
        ' built before, and the order of these four calls decides which index each choice
        ' receives.
        SetComboBoxData(dummyCommandItem.ComboBoxItems, "SUCCESS", "success", IncrementComboIndex(False, False))
        SetComboBoxData(dummyCommandItem.ComboBoxItems, "ERROR", "error", IncrementComboIndex(False, False))
        SetComboBoxData(dummyCommandItem.ComboBoxItems, "WARNING", "warning", IncrementComboIndex(False, False))
        SetComboBoxData(dummyCommandItem.ComboBoxItems, "INFORMATION", "information", IncrementComboIndex(False, False))
        dummyCommandItem.AutoQuote = True                                                           ' Enclose text in quotes - especially important if a "," comma mark is in the string
        dummyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        dummyCommandItem.SyntaxPosition = commandSyntaxPosition
        ReDim Preserve NewMyCommandItemCollection.Item(headerIndex)
        NewMyCommandItemCollection.Item(headerIndex) = dummyCommandItem
        ' '-----------------------------------------------------------------------------------------------------------------------------------'
        dummyCommandItem = InitializeMyCommandItem()
        headerIndex += 1
        commandSyntaxPosition += 1
        dummyCommandItem.Index = headerIndex
        dummyCommandItem.DisplayName = "event source"
        dummyCommandItem.Switch = "/so"
        dummyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        dummyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        dummyCommandItem.SyntaxPosition = commandSyntaxPosition
        ReDim Preserve NewMyCommandItemCollection.Item(headerIndex)
        NewMyCommandItemCollection.Item(headerIndex) = dummyCommandItem
        ' '-----------------------------------------------------------------------------------------------------------------------------------'
        dummyCommandItem = InitializeMyCommandItem()
        headerIndex += 1
        commandSyntaxPosition += 1
        dummyCommandItem.Index = headerIndex
        dummyCommandItem.DisplayName = "event id"
        dummyCommandItem.Switch = "/id"
        dummyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        dummyCommandItem.IsRequired = True
        dummyCommandItem.AutoQuote = True         ' Enclose text in quotes - especially important if a "," comma mark is in the string
        dummyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        dummyCommandItem.SyntaxPosition = commandSyntaxPosition
        ReDim Preserve NewMyCommandItemCollection.Item(headerIndex)
        NewMyCommandItemCollection.Item(headerIndex) = dummyCommandItem
        ' '-----------------------------------------------------------------------------------------------------------------------------------'
        dummyCommandItem = InitializeMyCommandItem()
        headerIndex += 1
        commandSyntaxPosition += 1
        dummyCommandItem.Index = headerIndex
        dummyCommandItem.DisplayName = "description"
        dummyCommandItem.Switch = "/d"
        dummyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        dummyCommandItem.IsRequired = True
        dummyCommandItem.AutoQuote = True         ' Enclose text in quotes - especially important if a "," comma mark is in the string
        dummyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        dummyCommandItem.SyntaxPosition = commandSyntaxPosition
        ReDim Preserve NewMyCommandItemCollection.Item(headerIndex)
        NewMyCommandItemCollection.Item(headerIndex) = dummyCommandItem
        ' '-----------------------------------------------------------------------------------------------------------------------------------'
        Dim CommandItem_Help As New MyCommandItem
        ' The help entry is built with New instead of being passed through
        ' InitializeMyCommandItem. It still takes the next index and position, which makes it both
        ' the last slot and the last position.
        headerIndex += 1
        commandSyntaxPosition += 1
        CommandItem_Help.Index = headerIndex
        CommandItem_Help.DisplayName = "Help"
        CommandItem_Help.Switch = "/?"
        CommandItem_Help.ExecuteOnDBLClick = True
        ' Help uses its own background colour, while every argument entry above uses the group 1
        ' colour.
        CommandItem_Help.PermanentBgColor = globalHelpItemBackgroundColoR_
        CommandItem_Help.IsHelpItem = True
        CommandItem_Help.SyntaxPosition = commandSyntaxPosition
        ReDim Preserve NewMyCommandItemCollection.Item(headerIndex)
        NewMyCommandItemCollection.Item(headerIndex) = CommandItem_Help

        ' headerIndex holds the zero-based index of the last slot, so the entry count is one more:
        ' 8 + 1 = 9.
        NewMyCommandItemCollection.Count = headerIndex + 1
        Return NewMyCommandItemCollection
    End Function
End Module
