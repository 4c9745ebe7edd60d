''' <summary>
''' Builds the option list that the program shows for the logman command, as one flat collection of
''' five items: an operation chooser with no switch of its own, three switch items and a Help item.
''' Each block takes a fresh item, gives it the next array slot as its Index and the next syntax
''' position, grows the item array by one and stores the item there. The module-wide counter
''' globalNextSyntaxPosition_ is raised once per call, while the combo index counter is reset before
''' the operation choices are added.
''' </summary>
Module LogMan
    ''' <summary>
    ''' Builds the options for logman. Its switches start with "-" instead of "/", and that includes
    ''' Help as "-?".
    ''' </summary>
    Public Function InitializeLogManData() As MyCommandItemCollection
        Dim NewMyCommandItemCollection As New MyCommandItemCollection
        NewMyCommandItemCollection.ExtractDataOfSelectedItemOnly = False                    ' This is false because we will be searching from the top.
        NewMyCommandItemCollection.IsEndOfBranch = True                                     ' End of the syntax tree
        NewMyCommandItemCollection.CurrentlySelectedItemIndex = -1                          ' No Command Item is currently selected
        Dim dummyCommandItem As New MyCommandItem
        ' Starts at -1 because each block adds one before using it, so the first item lands in
        ' slot 0 and each Index equals its array slot.
        Dim headerIndex As Integer = -1
        ' '-----------------------------------------------------------------------------------------------------------------------------------'
        globalNextSyntaxPosition_ += 1
        ' The shared counter is raised once for the whole collection, and this local copy then
        ' advances once per item. Example: if the counter is 20 on entry it becomes 21, the five
        ' items get positions 22 to 26, and the counter is left at 21.
        Dim commandSyntaxPosition As Integer = globalNextSyntaxPosition_
        ' Each block starts from InitializeMyCommandItem before setting its own fields, so a field
        ' not set here keeps whatever that routine gives it.
        dummyCommandItem = InitializeMyCommandItem()
        headerIndex += 1
        commandSyntaxPosition += 1
        dummyCommandItem.Index = headerIndex
        dummyCommandItem.DisplayName = "Operation"
        ' No Switch is assigned to this item. Instead its chosen operation word is flagged to take
        ' the switch colour.
        dummyCommandItem.ForceTextValueColorToSwitchColor = True
        dummyCommandItem.InputControlType = InputControlTypeEnum.ComboBox
        IncrementComboIndex(True, True) ' reset the combobox index to Zero before calling this SetComboBoxData routine below
        ' Each operation takes its index from the counter reset just above, in the order these
        ' calls run.
        SetComboBoxData(dummyCommandItem.ComboBoxItems, "create", "create", IncrementComboIndex(False, False))
        SetComboBoxData(dummyCommandItem.ComboBoxItems, "query", "query", IncrementComboIndex(False, False))
        SetComboBoxData(dummyCommandItem.ComboBoxItems, "start", "start", IncrementComboIndex(False, False))
        SetComboBoxData(dummyCommandItem.ComboBoxItems, "stop", "stop", IncrementComboIndex(False, False))
        SetComboBoxData(dummyCommandItem.ComboBoxItems, "delete", "delete", IncrementComboIndex(False, False))
        SetComboBoxData(dummyCommandItem.ComboBoxItems, "update", "update", IncrementComboIndex(False, False))
        SetComboBoxData(dummyCommandItem.ComboBoxItems, "import", "import", IncrementComboIndex(False, False))
        SetComboBoxData(dummyCommandItem.ComboBoxItems, "export", "export", IncrementComboIndex(False, False))
        ' The chosen operation word is marked for quoting, as are the remote computer and settings
        ' file text items below.
        dummyCommandItem.AutoQuote = True
        dummyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        dummyCommandItem.SyntaxPosition = commandSyntaxPosition
        ' ReDim Preserve adds one slot and keeps the items already stored.
        ReDim Preserve NewMyCommandItemCollection.Item(headerIndex)
        NewMyCommandItemCollection.Item(headerIndex) = dummyCommandItem
        ' '-----------------------------------------------------------------------------------------------------------------------------------'
        dummyCommandItem = InitializeMyCommandItem()
        headerIndex += 1
        commandSyntaxPosition += 1
        dummyCommandItem.Index = headerIndex
        dummyCommandItem.DisplayName = "remote computer"
        ' Uses the dash form of the switch, as do the other logman switches, so any new item added
        ' to this list must follow the same style.
        dummyCommandItem.Switch = "-s"
        dummyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        dummyCommandItem.AutoQuote = True
        dummyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        dummyCommandItem.SyntaxPosition = commandSyntaxPosition
        ReDim Preserve NewMyCommandItemCollection.Item(headerIndex)
        NewMyCommandItemCollection.Item(headerIndex) = dummyCommandItem
        ' '-----------------------------------------------------------------------------------------------------------------------------------'
        dummyCommandItem = InitializeMyCommandItem()
        headerIndex += 1
        commandSyntaxPosition += 1
        dummyCommandItem.Index = headerIndex
        dummyCommandItem.DisplayName = "Settings file"
        dummyCommandItem.Switch = "-config"
        dummyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        ' Attaches a file-open browse dialog, so the settings file path can be picked rather than
        ' typed in.
        dummyCommandItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        dummyCommandItem.AutoQuote = True
        dummyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        dummyCommandItem.SyntaxPosition = commandSyntaxPosition
        ReDim Preserve NewMyCommandItemCollection.Item(headerIndex)
        NewMyCommandItemCollection.Item(headerIndex) = dummyCommandItem
        ' '-----------------------------------------------------------------------------------------------------------------------------------'
        dummyCommandItem = InitializeMyCommandItem()
        headerIndex += 1
        commandSyntaxPosition += 1
        dummyCommandItem.Index = headerIndex
        dummyCommandItem.DisplayName = "Send to Event Trace Sessions"
        dummyCommandItem.Switch = "-ets"
        ' A checkbox with no AutoQuote, because this switch carries no text value.
        dummyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        dummyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        dummyCommandItem.SyntaxPosition = commandSyntaxPosition
        ReDim Preserve NewMyCommandItemCollection.Item(headerIndex)
        NewMyCommandItemCollection.Item(headerIndex) = dummyCommandItem
        ' '-----------------------------------------------------------------------------------------------------------------------------------'
        Dim CommandItem_Help As New MyCommandItem
        ' Help is built with New rather than InitializeMyCommandItem, so it holds only the fields
        ' set below plus the type's defaults. It stays last, so it takes the final index and
        ' syntax position.
        headerIndex += 1
        commandSyntaxPosition += 1
        CommandItem_Help.Index = headerIndex
        CommandItem_Help.DisplayName = "Help"
        CommandItem_Help.Switch = "-?"
        ' Set only on Help, so a double click on this item runs it.
        CommandItem_Help.ExecuteOnDBLClick = True
        CommandItem_Help.PermanentBgColor = globalHelpItemBackgroundColoR_
        CommandItem_Help.IsHelpItem = True
        CommandItem_Help.SyntaxPosition = commandSyntaxPosition
        ReDim Preserve NewMyCommandItemCollection.Item(headerIndex)
        NewMyCommandItemCollection.Item(headerIndex) = CommandItem_Help

        ' There are five items, so headerIndex ends at 4 and Count is 5.
        NewMyCommandItemCollection.Count = headerIndex + 1
        ' The collection is returned with IsEndOfBranch set, so nothing further is nested below
        ' these options.
        Return NewMyCommandItemCollection
    End Function
End Module
