Module EventTriggers_Query
    ''' <summary>
    ''' Shared-values group ids of /s, /u and /p, the ids that EventTriggers_Create and
    ''' EventTriggers_Delete set for the same switches.
    ''' </summary>
    Private Enum SharedValuesIndexEnum
        RemoteSystem = 10
        RunasAndAuthorUser = 11
        PasswordAndUserPassword = 12
    End Enum
    ''' <summary>
    ''' Builds the flat option list for the query sub-command. Items are appended in the order of
    ''' the blocks below. Each item's Index equals its array slot, and each item takes the next
    ''' syntax position, so moving a block changes both.
    ''' </summary>
    Public Function InitializeEventTriggersQueryData() As MyCommandItemCollection
        Dim NewMyCommandItemCollection As New MyCommandItemCollection
        NewMyCommandItemCollection.ExtractDataOfSelectedItemOnly = False                    ' This is False because we will be checking from the top
        NewMyCommandItemCollection.IsEndOfBranch = True                                     ' End of the syntax tree
        NewMyCommandItemCollection.CurrentlySelectedItemIndex = -1                          ' No Command Item is currently selected
        Dim dummyCommandItem As New MyCommandItem
        ' Starts at -1 because every block adds one before using it, which makes the first item
        ' slot 0.
        Dim headerIndex As Integer = -1
        ' The shared counter is bumped once for the whole collection, and the per-item increments
        ' below stay local. Example: if the counter is 10 on entry it becomes 11, the eight items
        ' here get positions 12 to 19, and the counter is left at 11.
        globalNextSyntaxPosition_ += 1
        Dim commandSyntaxPosition As Integer = globalNextSyntaxPosition_
        dummyCommandItem = InitializeMyCommandItem()
        headerIndex += 1
        commandSyntaxPosition += 1
        dummyCommandItem.Index = headerIndex
        dummyCommandItem.DisplayName = "remote system"
        dummyCommandItem.Switch = "/s"
        dummyCommandItem.SharedValuesGroupIndex = SharedValuesIndexEnum.RemoteSystem
        dummyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        dummyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        dummyCommandItem.SyntaxPosition = commandSyntaxPosition
        ' ReDim Preserve grows the array by exactly one slot per item and keeps the items already
        ' stored.
        ReDim Preserve NewMyCommandItemCollection.Item(headerIndex)
        NewMyCommandItemCollection.Item(headerIndex) = dummyCommandItem
        dummyCommandItem = InitializeMyCommandItem()
        headerIndex += 1
        commandSyntaxPosition += 1
        dummyCommandItem.Index = headerIndex
        dummyCommandItem.DisplayName = "run command as user"
        dummyCommandItem.Switch = "/u"
        dummyCommandItem.SharedValuesGroupIndex = SharedValuesIndexEnum.RunasAndAuthorUser
        dummyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        dummyCommandItem.BrowseDialogType = BrowseDialogTypeStruct.Users
        dummyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        dummyCommandItem.SyntaxPosition = commandSyntaxPosition
        ReDim Preserve NewMyCommandItemCollection.Item(headerIndex)
        NewMyCommandItemCollection.Item(headerIndex) = dummyCommandItem
        dummyCommandItem = InitializeMyCommandItem()                        ' Note: we add dependency policies so that this item is disabled until the "Run command as user" item has a non-blank value
        headerIndex += 1                                                    ' User password is enabled only is the "Run command as user" item has a non-blank value
        commandSyntaxPosition += 1                                          ' And if the "Run command as user" item is disabled, then user password is disabled as well
        dummyCommandItem.Index = headerIndex
        dummyCommandItem.DisplayName = "password"
        dummyCommandItem.Switch = "/p"
        ' The switch named in the policy must match the Switch of the run-as-user item exactly, so
        ' renaming one means renaming the other.
        dummyCommandItem.DependencyPolicies = "/u^14~24"
        dummyCommandItem.SharedValuesGroupIndex = SharedValuesIndexEnum.PasswordAndUserPassword
        dummyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        dummyCommandItem.IsPassword = True
        dummyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        dummyCommandItem.SyntaxPosition = commandSyntaxPosition
        ReDim Preserve NewMyCommandItemCollection.Item(headerIndex)
        NewMyCommandItemCollection.Item(headerIndex) = dummyCommandItem
        dummyCommandItem = InitializeMyCommandItem()
        headerIndex += 1
        commandSyntaxPosition += 1
        dummyCommandItem.Index = headerIndex
        dummyCommandItem.DisplayName = "output format"
        dummyCommandItem.Switch = "/fo"
        dummyCommandItem.InputControlType = InputControlTypeEnum.ComboBox
        IncrementComboIndex(True, True) ' reset the combobox index to Zero before calling this SetComboBoxData routine below
        ' Each choice takes its index from the counter reset just above, in the order these calls
        ' run.
        SetComboBoxData(dummyCommandItem.ComboBoxItems, "table", "table", IncrementComboIndex(False, False))
        SetComboBoxData(dummyCommandItem.ComboBoxItems, "list", "list", IncrementComboIndex(False, False))
        SetComboBoxData(dummyCommandItem.ComboBoxItems, "comma separated values", "csv", IncrementComboIndex(False, False))
        dummyCommandItem.AutoQuote = True
        dummyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        dummyCommandItem.SyntaxPosition = commandSyntaxPosition
        ReDim Preserve NewMyCommandItemCollection.Item(headerIndex)
        NewMyCommandItemCollection.Item(headerIndex) = dummyCommandItem
        dummyCommandItem = InitializeMyCommandItem()                        ' Note: we add dependency policies so that this item is disabled until the "Output format" item is set to either table or csv
        headerIndex += 1
        commandSyntaxPosition += 1
        dummyCommandItem.Index = headerIndex
        dummyCommandItem.DisplayName = "no Column Header"
        dummyCommandItem.Switch = "/nh"
        ' Each comma-separated entry pairs "/fo" with one choice. "table" and "csv" must stay
        ' equal to the values set on the output format item.
        dummyCommandItem.DependencyPolicies = "/fo table^14~24,/fo csv^14~24"
        dummyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        dummyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        dummyCommandItem.SyntaxPosition = commandSyntaxPosition
        ReDim Preserve NewMyCommandItemCollection.Item(headerIndex)
        NewMyCommandItemCollection.Item(headerIndex) = dummyCommandItem
        dummyCommandItem = InitializeMyCommandItem()
        headerIndex += 1
        commandSyntaxPosition += 1
        dummyCommandItem.Index = headerIndex
        dummyCommandItem.DisplayName = "verbose output"
        dummyCommandItem.Switch = "/v"
        dummyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        dummyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        dummyCommandItem.SyntaxPosition = commandSyntaxPosition
        ReDim Preserve NewMyCommandItemCollection.Item(headerIndex)
        NewMyCommandItemCollection.Item(headerIndex) = dummyCommandItem
        dummyCommandItem = InitializeMyCommandItem()
        headerIndex += 1
        commandSyntaxPosition += 1
        dummyCommandItem.Index = headerIndex
        dummyCommandItem.DisplayName = "Event ID"
        dummyCommandItem.Switch = "/id"
        dummyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        dummyCommandItem.AutoQuote = True      ' Enclose text in quotes - especially important if a "," comma mark is in the string
        dummyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        dummyCommandItem.SyntaxPosition = commandSyntaxPosition
        ReDim Preserve NewMyCommandItemCollection.Item(headerIndex)
        NewMyCommandItemCollection.Item(headerIndex) = dummyCommandItem

        ' Built with New rather than InitializeMyCommandItem, so this item holds only the fields
        ' set below plus the type's defaults. It stays last so it takes the final index and syntax
        ' position.
        Dim CommandItem_Help As New MyCommandItem
        headerIndex += 1
        commandSyntaxPosition += 1
        CommandItem_Help.Index = headerIndex
        CommandItem_Help.DisplayName = "Help"
        CommandItem_Help.Switch = "/?"
        CommandItem_Help.ExecuteOnDBLClick = True
        CommandItem_Help.PermanentBgColor = globalHelpItemBackgroundColoR_
        CommandItem_Help.IsHelpItem = True
        CommandItem_Help.SyntaxPosition = commandSyntaxPosition
        ReDim Preserve NewMyCommandItemCollection.Item(headerIndex)
        NewMyCommandItemCollection.Item(headerIndex) = CommandItem_Help

        ' headerIndex holds the last filled slot, so the count is one more. With the eight items
        ' here that is 8.
        NewMyCommandItemCollection.Count = headerIndex + 1
        Return NewMyCommandItemCollection
    End Function
End Module
