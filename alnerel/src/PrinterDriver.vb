''' <summary>
''' Builds the list of input items for the printer driver command: a required operation choice, the
''' optional switches with their input controls, and a Help item last. InitializePrinterDriverData
''' fills each item in turn. It grows the collection array by one slot and stores the item at the
''' next zero-based index, so the array order is the order in which the items are built. It raises
''' the shared counter globalNextSyntaxPosition_ once per call and numbers each item's syntax
''' position from that value. The finished collection is marked as the end of a branch, with no item
''' selected.
''' </summary>
Module PrinterDriver

    Function InitializePrinterDriverData() As MyCommandItemCollection
        Dim ItemTemp As MyCommandItem
        Dim CollectionTemp As MyCommandItemCollection
        Dim Item_Index As Integer

        CollectionTemp = New MyCommandItemCollection
        CollectionTemp.ExtractDataOfSelectedItemOnly = False
        CollectionTemp.IsEndOfBranch = True
        ' -1 means no item is selected, since valid indexes start at 0.
        CollectionTemp.CurrentlySelectedItemIndex = -1

        ItemTemp = New MyCommandItem
        ' Starts one below zero so the increment before each item gives 0 for the first one; the
        ' same counter later sets the array bound and the Count.
        Item_Index = -1

        'Syntax element position ( MUST always be incremented for each line )
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
        ' The shared counter is raised only once per call, and the items take consecutive
        ' positions after it. Example: if globalNextSyntaxPosition_ was 10, it becomes 11 here,
        ' the operation item gets 12, and the Help item, the tenth item, gets 21. The local
        ' increments below are not written back to the shared counter.
        Dim NextSyntaxPosition As Integer = globalNextSyntaxPosition_
        'Syntax element position

        ' - printerdriver operation
        ItemTemp = InitializeMyCommandItem()

        ' Every item repeats this pair of increments to keep Index and SyntaxPosition in step;
        ' dropping the index increment would make the item overwrite the previous array slot.
        Item_Index = Item_Index + 1
        NextSyntaxPosition = NextSyntaxPosition + 1

        ItemTemp.Index = Item_Index

        ItemTemp.DisplayName = "operation"
        ' The operation item has no Switch of its own; the values of its choices, such as -a and
        ' -d, are themselves the switches.
        ItemTemp.ForceTextValueColorToSwitchColor = True
        ItemTemp.InputControlType = InputControlTypeEnum.ComboBox
        ItemTemp.IsRequired = True
        ItemTemp.AutoQuote = True
        ' Called once with True, True before the list, and its result is not used. Each entry then
        ' takes its combo index from a call with False, False, so the four choices are indexed in
        ' the order listed.
        IncrementComboIndex(True, True)
        SetComboBoxData(ItemTemp.ComboBoxItems, "Install a driver", "-a", IncrementComboIndex(False, False))
        SetComboBoxData(ItemTemp.ComboBoxItems, "Delete a driver", "-d", IncrementComboIndex(False, False))
        SetComboBoxData(ItemTemp.ComboBoxItems, "List all installed printer drivers  ", "-l", IncrementComboIndex(False, False))
        SetComboBoxData(ItemTemp.ComboBoxItems, "Delete all printer drivers and additional printer drivers not in use", "-x", IncrementComboIndex(False, False))

        ItemTemp.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        ItemTemp.SyntaxPosition = NextSyntaxPosition

        ' ReDim Preserve raises the upper bound to Item_Index and keeps the items already stored;
        ' without Preserve the earlier items would be lost.
        ReDim Preserve CollectionTemp.Item(Item_Index)
        CollectionTemp.Item(Item_Index) = ItemTemp

        ' - " - Driver Model Name " " 
        ItemTemp = InitializeMyCommandItem()

        Item_Index = Item_Index + 1
        NextSyntaxPosition = NextSyntaxPosition + 1

        ItemTemp.Index = Item_Index

        ItemTemp.DisplayName = "Driver Model Name"
        ItemTemp.Switch = "-m"
        ' The policy string begins with -a, the value of the Install a driver choice. The version,
        ' environment and .inf path items carry the same string.
        ItemTemp.DependencyPolicies = "-a^14~24"
        ItemTemp.InputControlType = InputControlTypeEnum.TextBox
        ItemTemp.AutoQuote = True
        ItemTemp.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        ItemTemp.SyntaxPosition = NextSyntaxPosition

        ReDim Preserve CollectionTemp.Item(Item_Index)
        CollectionTemp.Item(Item_Index) = ItemTemp

        ' - " - driver version to install ""
        ItemTemp = InitializeMyCommandItem()

        Item_Index = Item_Index + 1
        NextSyntaxPosition = NextSyntaxPosition + 1

        ItemTemp.Index = Item_Index

        ItemTemp.DisplayName = "driver version to install"
        ItemTemp.Switch = "-v"
        ItemTemp.DependencyPolicies = "-a^14~24"
        ' Each combo value is only the version digit, 0 to 3; the descriptive text is for display.
        ItemTemp.InputControlType = InputControlTypeEnum.ComboBox
        ItemTemp.AutoQuote = True
        IncrementComboIndex(True, True)
        SetComboBoxData(ItemTemp.ComboBoxItems, "Version 0 (supports Windows 95, Windows 98, and Windows Millennium Edition)", "0", IncrementComboIndex(False, False))
        SetComboBoxData(ItemTemp.ComboBoxItems, "Version 1 (supports Windows NT 3.51)", "1", IncrementComboIndex(False, False))
        SetComboBoxData(ItemTemp.ComboBoxItems, "Version 2 (supports Windows NT 4.0)", "2", IncrementComboIndex(False, False))
        SetComboBoxData(ItemTemp.ComboBoxItems, "Version 3 (supports Windows Vista, XP, 2000, and Server 2003)", "3", IncrementComboIndex(False, False))

        ItemTemp.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        ItemTemp.SyntaxPosition = NextSyntaxPosition

        ReDim Preserve CollectionTemp.Item(Item_Index)
        CollectionTemp.Item(Item_Index) = ItemTemp

        ' - " - environment for the driver to install "" 
        ItemTemp = InitializeMyCommandItem()

        Item_Index = Item_Index + 1
        NextSyntaxPosition = NextSyntaxPosition + 1

        ItemTemp.Index = Item_Index

        ItemTemp.DisplayName = "environment for the driver to install"
        ItemTemp.Switch = "-e"
        ItemTemp.DependencyPolicies = "-a^14~24"
        ItemTemp.InputControlType = InputControlTypeEnum.ComboBox
        ' AutoQuote is set, and the environment values below contain spaces.
        ItemTemp.AutoQuote = True
        IncrementComboIndex(True, True)
        SetComboBoxData(ItemTemp.ComboBoxItems, "Windows NT x86", "windows nt x86", IncrementComboIndex(False, False))
        SetComboBoxData(ItemTemp.ComboBoxItems, "Windows NT x64", "windows nt x64", IncrementComboIndex(False, False))
        SetComboBoxData(ItemTemp.ComboBoxItems, "Windows NT IA64", "windows nt ia64", IncrementComboIndex(False, False))

        ItemTemp.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        ItemTemp.SyntaxPosition = NextSyntaxPosition

        ReDim Preserve CollectionTemp.Item(Item_Index)
        CollectionTemp.Item(Item_Index) = ItemTemp

        ' - " - Server Name " " 
        ItemTemp = InitializeMyCommandItem()

        Item_Index = Item_Index + 1
        NextSyntaxPosition = NextSyntaxPosition + 1

        ItemTemp.Index = Item_Index

        ItemTemp.DisplayName = "Server Name"
        ItemTemp.Switch = "-s"
        ' Group 54 is also used by the Server Name items in the printer jobs and printer manager
        ' lists. Likewise, 52 and 53 pair the user name and password items across all three lists.
        ItemTemp.SharedValuesGroupIndex = 54
        ItemTemp.InputControlType = InputControlTypeEnum.TextBox
        ItemTemp.AutoQuote = True

        ItemTemp.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        ItemTemp.SyntaxPosition = NextSyntaxPosition

        ReDim Preserve CollectionTemp.Item(Item_Index)
        CollectionTemp.Item(Item_Index) = ItemTemp

        ' - " - User name ""
        ItemTemp = InitializeMyCommandItem()

        Item_Index = Item_Index + 1
        NextSyntaxPosition = NextSyntaxPosition + 1

        ItemTemp.Index = Item_Index

        ItemTemp.DisplayName = "User name"
        ItemTemp.Switch = "-u"
        ' Depends on -s, the Server Name switch, and the password item depends on -u, forming a
        ' server, user, password chain. These two items use the group 4 colour rather than group
        ' 1.
        ItemTemp.DependencyPolicies = "-s^14~24"
        ItemTemp.SharedValuesGroupIndex = 52
        ItemTemp.InputControlType = InputControlTypeEnum.TextBox
        ItemTemp.AutoQuote = True

        ItemTemp.PermanentBgColor = globalItemGroup_4_BackgroundColoR_

        ItemTemp.SyntaxPosition = NextSyntaxPosition

        ReDim Preserve CollectionTemp.Item(Item_Index)
        CollectionTemp.Item(Item_Index) = ItemTemp

        ' - " - password ""
        ItemTemp = InitializeMyCommandItem()

        Item_Index = Item_Index + 1
        NextSyntaxPosition = NextSyntaxPosition + 1

        ItemTemp.Index = Item_Index

        ItemTemp.DisplayName = "password"
        ItemTemp.Switch = "-w"
        ItemTemp.DependencyPolicies = "-u^14~24"
        ItemTemp.SharedValuesGroupIndex = 53
        ItemTemp.InputControlType = InputControlTypeEnum.TextBox
        ' Unlike the other text items in this list, the password item does not set AutoQuote.
        ItemTemp.IsPassword = True

        ItemTemp.PermanentBgColor = globalItemGroup_4_BackgroundColoR_

        ItemTemp.SyntaxPosition = NextSyntaxPosition

        ReDim Preserve CollectionTemp.Item(Item_Index)
        CollectionTemp.Item(Item_Index) = ItemTemp

        ' - " - path to driver file ""
        ItemTemp = InitializeMyCommandItem()

        Item_Index = Item_Index + 1
        NextSyntaxPosition = NextSyntaxPosition + 1

        ItemTemp.Index = Item_Index

        ItemTemp.DisplayName = "path to driver file"
        ItemTemp.Switch = "-h"
        ItemTemp.InputControlType = InputControlTypeEnum.TextBox
        ' Offers a file-open browse with no FileFilterString, unlike the -i item below.
        ItemTemp.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        ItemTemp.AutoQuote = True

        ItemTemp.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        ItemTemp.SyntaxPosition = NextSyntaxPosition

        ReDim Preserve CollectionTemp.Item(Item_Index)
        CollectionTemp.Item(Item_Index) = ItemTemp

        ' - " - complete path and file name for the driver to install "" 
        ItemTemp = InitializeMyCommandItem()

        Item_Index = Item_Index + 1
        NextSyntaxPosition = NextSyntaxPosition + 1

        ItemTemp.Index = Item_Index

        ItemTemp.DisplayName = "complete path and file name for the driver to install"
        ItemTemp.Switch = "-i"
        ItemTemp.DependencyPolicies = "-a^14~24"
        ItemTemp.InputControlType = InputControlTypeEnum.TextBox
        ItemTemp.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        ItemTemp.AutoQuote = True
        ' The filter uses the display|pattern form of .NET file dialogs and limits the list to
        ' .inf files.
        ItemTemp.FileFilterString = "Inf files(*.inf)|*.inf"

        ItemTemp.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        ItemTemp.SyntaxPosition = NextSyntaxPosition

        ReDim Preserve CollectionTemp.Item(Item_Index)
        CollectionTemp.Item(Item_Index) = ItemTemp

        'Help Item
        Dim HelpItem As MyCommandItem
        ' Created with New rather than InitializeMyCommandItem, so only the fields set below are
        ' given here. It has no input control and is added last.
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

        ' The collection holds ten items at indexes 0 to 9, and its Count is 10, one more than the
        ' last index.
        Return CollectionTemp

    End Function
End Module
