''' <summary>
''' Builds the item list for the printer manager command: a required operation choice covering add,
''' delete, list and default-printer actions, then server, printer, driver model and port inputs,
''' the user name and password pair, and a Help item last. InitializePrinterManagerData fills each
''' item and appends it at the next zero-based array slot with ReDim Preserve. It numbers syntax
''' positions from globalNextSyntaxPosition_, which it raises once per call.
''' </summary>
Module PrinterManager

    Function InitializePrinterManagerData() As MyCommandItemCollection
        Dim ItemTemp As MyCommandItem
        Dim CollectionTemp As MyCommandItemCollection
        Dim Item_Index As Integer

        CollectionTemp = New MyCommandItemCollection
        CollectionTemp.ExtractDataOfSelectedItemOnly = False
        CollectionTemp.IsEndOfBranch = True
        CollectionTemp.CurrentlySelectedItemIndex = -1

        ItemTemp = New MyCommandItem
        ' -1, so the first increment gives index 0.
        Item_Index = -1

        'Syntax element position ( MUST always be incremented for each line )
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
        ' Example: with globalNextSyntaxPosition_ at 20 before the call, it becomes 21, the
        ' operation item gets 22, and Help, the eighth item, gets 29.
        Dim NextSyntaxPosition As Integer = globalNextSyntaxPosition_
        'Syntax element position

        ' - printermanager operation
        ItemTemp = InitializeMyCommandItem()

        Item_Index = Item_Index + 1
        NextSyntaxPosition = NextSyntaxPosition + 1

        ItemTemp.Index = Item_Index

        ItemTemp.DisplayName = "operation"
        ' No Switch is set; the chosen value is the switch. Some values have two or three letters,
        ' such as -ac, -xo and -xc.
        ItemTemp.ForceTextValueColorToSwitchColor = True
        ItemTemp.InputControlType = InputControlTypeEnum.ComboBox
        ItemTemp.IsRequired = True
        ItemTemp.AutoQuote = True
        ' Called with True, True before the list, with its result unused. Each of the nine entries
        ' then takes its index from a False, False call, in the order listed.
        IncrementComboIndex(True, True)
        SetComboBoxData(ItemTemp.ComboBoxItems, "Add a local printer", "-a", IncrementComboIndex(False, False))
        SetComboBoxData(ItemTemp.ComboBoxItems, "add printer connection", "-ac", IncrementComboIndex(False, False))
        SetComboBoxData(ItemTemp.ComboBoxItems, "Delete printer", "-d", IncrementComboIndex(False, False))
        SetComboBoxData(ItemTemp.ComboBoxItems, "Delete all printers", "-x", IncrementComboIndex(False, False))
        SetComboBoxData(ItemTemp.ComboBoxItems, "Delete all local printers", "-xo", IncrementComboIndex(False, False))
        SetComboBoxData(ItemTemp.ComboBoxItems, "delete all printer connections", "-xc", IncrementComboIndex(False, False))
        SetComboBoxData(ItemTemp.ComboBoxItems, "Display the default printer", "-g", IncrementComboIndex(False, False))
        SetComboBoxData(ItemTemp.ComboBoxItems, "Set the default printer", "-t", IncrementComboIndex(False, False))
        SetComboBoxData(ItemTemp.ComboBoxItems, "List all installed printers", "-l", IncrementComboIndex(False, False))

        ItemTemp.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        ItemTemp.SyntaxPosition = NextSyntaxPosition

        ' ReDim Preserve grows the array to hold this index and keeps the earlier items.
        ReDim Preserve CollectionTemp.Item(Item_Index)
        CollectionTemp.Item(Item_Index) = ItemTemp

        ' - Server Name
        ItemTemp = InitializeMyCommandItem()

        Item_Index = Item_Index + 1
        NextSyntaxPosition = NextSyntaxPosition + 1

        ItemTemp.Index = Item_Index

        ItemTemp.DisplayName = "Server Name"
        ItemTemp.Switch = "-s"
        ' Uses group 54, the same as the Server Name items in the driver and jobs lists.
        ItemTemp.SharedValuesGroupIndex = 54
        ItemTemp.InputControlType = InputControlTypeEnum.TextBox
        ItemTemp.AutoQuote = True

        ItemTemp.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        ItemTemp.SyntaxPosition = NextSyntaxPosition

        ReDim Preserve CollectionTemp.Item(Item_Index)
        CollectionTemp.Item(Item_Index) = ItemTemp

        ' - "printer name",
        ItemTemp = InitializeMyCommandItem()

        Item_Index = Item_Index + 1
        NextSyntaxPosition = NextSyntaxPosition + 1

        ItemTemp.Index = Item_Index

        ItemTemp.DisplayName = "printer name"
        ItemTemp.Switch = "-p"
        ItemTemp.InputControlType = InputControlTypeEnum.TextBox
        ItemTemp.AutoQuote = True

        ItemTemp.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        ItemTemp.SyntaxPosition = NextSyntaxPosition

        ReDim Preserve CollectionTemp.Item(Item_Index)
        CollectionTemp.Item(Item_Index) = ItemTemp

        ' - "- Driver Model Name",
        ItemTemp = InitializeMyCommandItem()

        Item_Index = Item_Index + 1
        NextSyntaxPosition = NextSyntaxPosition + 1

        ItemTemp.Index = Item_Index

        ' Unlike the -m item in the driver list, this item carries no dependency policy.
        ItemTemp.DisplayName = "Driver Model Name"
        ItemTemp.Switch = "-m"
        ItemTemp.InputControlType = InputControlTypeEnum.TextBox
        ItemTemp.AutoQuote = True

        ItemTemp.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        ItemTemp.SyntaxPosition = NextSyntaxPosition

        ReDim Preserve CollectionTemp.Item(Item_Index)
        CollectionTemp.Item(Item_Index) = ItemTemp

        ' - "- port where printer is connected",
        ItemTemp = InitializeMyCommandItem()

        Item_Index = Item_Index + 1
        NextSyntaxPosition = NextSyntaxPosition + 1

        ItemTemp.Index = Item_Index

        ItemTemp.DisplayName = "port where printer is connected"
        ItemTemp.Switch = "-r"
        ItemTemp.InputControlType = InputControlTypeEnum.ComboBox
        ItemTemp.AutoQuote = True
        ' Called again with True, True, as before every combo list in these modules, before the
        ' six port entries are indexed.
        IncrementComboIndex(True, True)
        ' Display text is upper case and the value passed is lower case.
        SetComboBoxData(ItemTemp.ComboBoxItems, "COM1", "com1", IncrementComboIndex(False, False))
        SetComboBoxData(ItemTemp.ComboBoxItems, "COM2", "com2", IncrementComboIndex(False, False))
        SetComboBoxData(ItemTemp.ComboBoxItems, "COM3", "com3", IncrementComboIndex(False, False))
        SetComboBoxData(ItemTemp.ComboBoxItems, "LPT1", "lpt1", IncrementComboIndex(False, False))
        SetComboBoxData(ItemTemp.ComboBoxItems, "LPT2", "lpt2", IncrementComboIndex(False, False))
        SetComboBoxData(ItemTemp.ComboBoxItems, "LPT3", "lpt3", IncrementComboIndex(False, False))

        ItemTemp.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        ItemTemp.SyntaxPosition = NextSyntaxPosition

        ReDim Preserve CollectionTemp.Item(Item_Index)
        CollectionTemp.Item(Item_Index) = ItemTemp

        ' - "- User name  ""
        ItemTemp = InitializeMyCommandItem()

        Item_Index = Item_Index + 1
        NextSyntaxPosition = NextSyntaxPosition + 1

        ItemTemp.Index = Item_Index

        ItemTemp.DisplayName = "User name"
        ItemTemp.Switch = "-u"
        ' Depends on -s, and the password item depends on -u, so the chain runs from server to
        ' user to password, both shown in the group 4 colour.
        ItemTemp.DependencyPolicies = "-s^14~24"
        ItemTemp.SharedValuesGroupIndex = 52
        ItemTemp.InputControlType = InputControlTypeEnum.TextBox
        ItemTemp.AutoQuote = True

        ItemTemp.PermanentBgColor = globalItemGroup_4_BackgroundColoR_

        ItemTemp.SyntaxPosition = NextSyntaxPosition

        ReDim Preserve CollectionTemp.Item(Item_Index)
        CollectionTemp.Item(Item_Index) = ItemTemp

        ' - password    
        ItemTemp = InitializeMyCommandItem()

        Item_Index = Item_Index + 1
        NextSyntaxPosition = NextSyntaxPosition + 1

        ItemTemp.Index = Item_Index

        ItemTemp.DisplayName = "password"
        ItemTemp.Switch = "-w"
        ItemTemp.DependencyPolicies = "-u^14~24"
        ItemTemp.SharedValuesGroupIndex = 53
        ItemTemp.InputControlType = InputControlTypeEnum.TextBox
        ' The password item does not set AutoQuote, unlike the other text items.
        ItemTemp.IsPassword = True

        ItemTemp.PermanentBgColor = globalItemGroup_4_BackgroundColoR_

        ItemTemp.SyntaxPosition = NextSyntaxPosition

        ReDim Preserve CollectionTemp.Item(Item_Index)
        CollectionTemp.Item(Item_Index) = ItemTemp

        'Help Item
        Dim HelpItem As MyCommandItem
        ' Created with New instead of InitializeMyCommandItem; only the fields below are set.
        HelpItem = New MyCommandItem

        Item_Index = Item_Index + 1
        NextSyntaxPosition = NextSyntaxPosition + 1

        HelpItem.Index = Item_Index
        HelpItem.DisplayName = "Help"
        HelpItem.Switch = "/?"
        HelpItem.ExecuteOnDBLClick = True
        HelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        HelpItem.IsHelpItem = True
        HelpItem.SyntaxPosition = NextSyntaxPosition

        ReDim Preserve CollectionTemp.Item(Item_Index)
        CollectionTemp.Item(Item_Index) = HelpItem

        'Save last index in collection
        CollectionTemp.Count = Item_Index + 1

        ' The collection holds eight items at indexes 0 to 7, and its Count is 8.
        Return CollectionTemp

    End Function
End Module
