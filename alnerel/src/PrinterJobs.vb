''' <summary>
''' Builds the item list for the printer jobs command: a required operation choice (list, pause,
''' cancel or resume), server, printer and job ID text boxes, the user name and password pair, and a
''' Help item last. InitializePrinterJobsData fills each item and appends it at the next zero-based
''' array slot with ReDim Preserve. It numbers syntax positions from globalNextSyntaxPosition_,
''' which it raises once per call.
''' </summary>
Module PrinterJobs

    Function InitializePrinterJobsData() As MyCommandItemCollection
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
        ' Example: with globalNextSyntaxPosition_ at 30 before the call, it becomes 31, the
        ' operation item gets 32, and Help, the seventh item, gets 38.
        Dim NextSyntaxPosition As Integer = globalNextSyntaxPosition_
        'Syntax element position

        ' - printerjob operation
        ItemTemp = InitializeMyCommandItem()

        Item_Index = Item_Index + 1
        NextSyntaxPosition = NextSyntaxPosition + 1

        ItemTemp.Index = Item_Index

        ItemTemp.DisplayName = "operation"
        ' No Switch is set here; the chosen value itself (-l, -z, -x or -m) is the switch.
        ItemTemp.ForceTextValueColorToSwitchColor = True
        ItemTemp.InputControlType = InputControlTypeEnum.ComboBox
        ItemTemp.IsRequired = True
        ItemTemp.AutoQuote = True
        ' Called with True, True before the list, with its result unused. Each entry then takes
        ' its index from a False, False call, in the order listed.
        IncrementComboIndex(True, True)
        SetComboBoxData(ItemTemp.ComboBoxItems, "list all jobs", "-l", IncrementComboIndex(False, False))
        SetComboBoxData(ItemTemp.ComboBoxItems, "pause job", "-z", IncrementComboIndex(False, False))
        SetComboBoxData(ItemTemp.ComboBoxItems, "cancel job", "-x", IncrementComboIndex(False, False))
        SetComboBoxData(ItemTemp.ComboBoxItems, "resume job", "-m", IncrementComboIndex(False, False))

        ItemTemp.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        ItemTemp.SyntaxPosition = NextSyntaxPosition

        ' ReDim Preserve grows the array to hold this index and keeps the earlier items.
        ReDim Preserve CollectionTemp.Item(Item_Index)
        CollectionTemp.Item(Item_Index) = ItemTemp

        ' - " - Server Name "" 
        ItemTemp = InitializeMyCommandItem()

        Item_Index = Item_Index + 1
        NextSyntaxPosition = NextSyntaxPosition + 1

        ItemTemp.Index = Item_Index

        ItemTemp.DisplayName = "Server Name"
        ItemTemp.Switch = "-s"
        ' Uses the same group number, 54, as the Server Name items in the driver and manager
        ' lists.
        ItemTemp.SharedValuesGroupIndex = 54
        ItemTemp.InputControlType = InputControlTypeEnum.TextBox
        ItemTemp.AutoQuote = True

        ItemTemp.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        ItemTemp.SyntaxPosition = NextSyntaxPosition

        ReDim Preserve CollectionTemp.Item(Item_Index)
        CollectionTemp.Item(Item_Index) = ItemTemp

        ' - " - printer name ""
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

        ' - " - job ID " "
        ItemTemp = InitializeMyCommandItem()

        Item_Index = Item_Index + 1
        NextSyntaxPosition = NextSyntaxPosition + 1

        ItemTemp.Index = Item_Index

        ItemTemp.DisplayName = "job ID"
        ' The printer name and job ID items carry no dependency policy, so nothing in this list
        ' ties them to the chosen operation.
        ItemTemp.Switch = "-j"
        ItemTemp.InputControlType = InputControlTypeEnum.TextBox
        ItemTemp.AutoQuote = True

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
        ' user to password.
        ItemTemp.DependencyPolicies = "-s^14~24"
        ItemTemp.SharedValuesGroupIndex = 52
        ItemTemp.InputControlType = InputControlTypeEnum.TextBox
        ItemTemp.AutoQuote = True

        ItemTemp.PermanentBgColor = globalItemGroup_4_BackgroundColoR_

        ItemTemp.SyntaxPosition = NextSyntaxPosition

        ReDim Preserve CollectionTemp.Item(Item_Index)
        CollectionTemp.Item(Item_Index) = ItemTemp

        ' - password  "" 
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

        ' The collection holds seven items at indexes 0 to 6, and its Count is 7.
        Return CollectionTemp

    End Function
End Module
