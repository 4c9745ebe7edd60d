''' <summary>
''' Builds the argument entries offered for the eventquery command, ends them with a help entry, and
''' follows the same pattern as EventCreate. Each argument entry is a fresh InitializeMyCommandItem
''' value, filled in and appended to an Item array that grows one slot at a time, while a local copy
''' of the shared position counter numbers the entries in order. Two entries are tied to others
''' through DependencyPolicies strings: the password to /u, and the no-column-header checkbox to the
''' output format choice. The collection is marked as a leaf and returned with Count equal to the
''' number of slots filled.
''' </summary>
Module EventQuery
    ''' <summary>
    ''' Every call builds a new collection and advances globalNextSyntaxPosition_ by one. So if
    ''' nothing else changes the counter in between, two calls in a row number their entries one
    ''' apart.
    ''' </summary>
    Public Function InitializeEventQueryData() As MyCommandItemCollection
        Dim NewMyCommandItemCollection As New MyCommandItemCollection
        NewMyCommandItemCollection.ExtractDataOfSelectedItemOnly = False                    ' This is false because we will be searching from the top.
        NewMyCommandItemCollection.IsEndOfBranch = True                                     ' End of the syntax tree
        NewMyCommandItemCollection.CurrentlySelectedItemIndex = -1                          ' No Command Item is currently selected
        ' Only a staging variable: each block overwrites it with a fresh InitializeMyCommandItem
        ' value, so flags like AutoQuote or IsPassword set for one entry do not reach the next.
        Dim dummyCommandItem As New MyCommandItem
        ' Incremented before every use, so slots run from 0 to 9 across the ten entries.
        Dim headerIndex As Integer = -1
        ' '-----------------------------------------------------------------------------------------------------------------------------------'
        globalNextSyntaxPosition_ += 1
        ' With the global at 5 on entry, it becomes 6 just above. The local copy then gives /s
        ' position 7, /fo 12, /nh 14 and help 16, and the global itself is left at 6.
        Dim commandSyntaxPosition As Integer = globalNextSyntaxPosition_
        dummyCommandItem = InitializeMyCommandItem()
        headerIndex += 1
        commandSyntaxPosition += 1
        dummyCommandItem.Index = headerIndex
        dummyCommandItem.DisplayName = "remote system"
        dummyCommandItem.Switch = "/s"
        dummyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        dummyCommandItem.AutoQuote = True                                                           ' Enclose text in quotes - especially important if a "," comma mark is in the string
        dummyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        dummyCommandItem.SyntaxPosition = commandSyntaxPosition
        ' ReDim Preserve extends Item to headerIndex + 1 slots without losing earlier entries, and
        ' every block repeats this resize before its assignment.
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
        dummyCommandItem.AutoQuote = True
        dummyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        dummyCommandItem.SyntaxPosition = commandSyntaxPosition
        ReDim Preserve NewMyCommandItemCollection.Item(headerIndex)
        NewMyCommandItemCollection.Item(headerIndex) = dummyCommandItem
        ' '-----------------------------------------------------------------------------------------------------------------------------------'
        dummyCommandItem = InitializeMyCommandItem()  ' Note: we add dependency policies so that this item is disabled until the "Run command as user" item has a non-blank value
        headerIndex += 1                                                     ' User password is enabled only is the "Run command as user" item has a non-blank value
        commandSyntaxPosition += 1                                           ' And if the "Run command as user" item is disabled, then user password is disabled as well
        dummyCommandItem.Index = headerIndex
        dummyCommandItem.DisplayName = "password"
        dummyCommandItem.Switch = "/p"
        ' The policy names /u, the Switch of the entry just above, and is the same string used for
        ' /p in EventCreate and EventTriggers_Query. The switch and the policy text must change
        ' together.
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
        dummyCommandItem.DisplayName = "verbose display"
        dummyCommandItem.Switch = "/v"
        ' /v and /nh are the only checkboxes in this list, and neither sets AutoQuote.
        dummyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        dummyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        dummyCommandItem.SyntaxPosition = commandSyntaxPosition
        ReDim Preserve NewMyCommandItemCollection.Item(headerIndex)
        NewMyCommandItemCollection.Item(headerIndex) = dummyCommandItem
        ' '-----------------------------------------------------------------------------------------------------------------------------------'
        dummyCommandItem = InitializeMyCommandItem()
        headerIndex += 1
        commandSyntaxPosition += 1
        dummyCommandItem.Index = headerIndex
        ' /fi, /r and /l all take free text and are all quoted. No entry in this list sets
        ' IsRequired, so every one of them is optional.
        dummyCommandItem.DisplayName = "filter events"
        dummyCommandItem.Switch = "/fi"
        dummyCommandItem.InputControlType = InputControlTypeEnum.TextBox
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
        dummyCommandItem.DisplayName = "output format"
        dummyCommandItem.Switch = "/fo"
        ' The /nh policy further down spells out /fo table and /fo csv, matching the second value
        ' passed for two of these choices. Those option values and that policy text have to stay
        ' in step.
        dummyCommandItem.InputControlType = InputControlTypeEnum.ComboBox
        IncrementComboIndex(True, True) ' reset the combobox index to Zero before calling this SetComboBoxData routine below
        ' IncrementComboIndex was reset just above so this list's indexes do not continue from any
        ' earlier combo box, and the order of these three calls sets the index of each choice.
        SetComboBoxData(dummyCommandItem.ComboBoxItems, "table", "table", IncrementComboIndex(False, False))
        SetComboBoxData(dummyCommandItem.ComboBoxItems, "list", "list", IncrementComboIndex(False, False))
        SetComboBoxData(dummyCommandItem.ComboBoxItems, "comma separated values", "csv", IncrementComboIndex(False, False))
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
        dummyCommandItem.DisplayName = "range of events to list"
        dummyCommandItem.Switch = "/r"
        dummyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        dummyCommandItem.AutoQuote = True                                                           ' Enclose text in quotes - especially important if a "," comma mark is in the string
        dummyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        dummyCommandItem.SyntaxPosition = commandSyntaxPosition
        ReDim Preserve NewMyCommandItemCollection.Item(headerIndex)
        NewMyCommandItemCollection.Item(headerIndex) = dummyCommandItem
        ' '-----------------------------------------------------------------------------------------------------------------------------------'
        dummyCommandItem = InitializeMyCommandItem()  ' Note: we add dependency policies so that this item is disabled until the "Output format" item is set to either table or csv
        headerIndex += 1
        commandSyntaxPosition += 1
        dummyCommandItem.Index = headerIndex
        dummyCommandItem.DisplayName = "no Column Header"
        dummyCommandItem.Switch = "/nh"
        ' A comma separates the alternative policies. Each one pairs /fo with one allowed value
        ' and carries the same suffix as the /p policy, and list has no policy, so choosing it
        ' leaves this checkbox without a match.
        dummyCommandItem.DependencyPolicies = "/fo table^14~24,/fo csv^14~24"
        dummyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        dummyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        dummyCommandItem.SyntaxPosition = commandSyntaxPosition
        ReDim Preserve NewMyCommandItemCollection.Item(headerIndex)
        NewMyCommandItemCollection.Item(headerIndex) = dummyCommandItem
        ' '-----------------------------------------------------------------------------------------------------------------------------------'
        dummyCommandItem = InitializeMyCommandItem()
        headerIndex += 1
        commandSyntaxPosition += 1
        dummyCommandItem.Index = headerIndex
        dummyCommandItem.DisplayName = "log(s) to query"
        dummyCommandItem.Switch = "/l"
        dummyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        dummyCommandItem.AutoQuote = True      ' Enclose text in quotes - especially important if a "," comma mark is in the string
        dummyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        dummyCommandItem.SyntaxPosition = commandSyntaxPosition
        ReDim Preserve NewMyCommandItemCollection.Item(headerIndex)
        NewMyCommandItemCollection.Item(headerIndex) = dummyCommandItem
        ' '-----------------------------------------------------------------------------------------------------------------------------------'
        Dim CommandItem_Help As New MyCommandItem
        ' The help entry, made with New rather than InitializeMyCommandItem, still consumes an
        ' index and a position. It always sits in the last slot, 9, at position 16 in the example
        ' above.
        headerIndex += 1
        commandSyntaxPosition += 1
        CommandItem_Help.Index = headerIndex
        CommandItem_Help.DisplayName = "Help"
        CommandItem_Help.Switch = "/?"
        ' Help is flagged to execute on double-click, which no argument entry in this list sets.
        CommandItem_Help.ExecuteOnDBLClick = True
        ' Only help uses globalHelpItemBackgroundColoR_, while all nine argument entries use the
        ' group 1 colour.
        CommandItem_Help.PermanentBgColor = globalHelpItemBackgroundColoR_
        CommandItem_Help.IsHelpItem = True
        CommandItem_Help.SyntaxPosition = commandSyntaxPosition
        ReDim Preserve NewMyCommandItemCollection.Item(headerIndex)
        NewMyCommandItemCollection.Item(headerIndex) = CommandItem_Help

        ' headerIndex ends at 9, the last zero-based slot, so Count becomes 10.
        NewMyCommandItemCollection.Count = headerIndex + 1
        Return NewMyCommandItemCollection
    End Function
End Module
