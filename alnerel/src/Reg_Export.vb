''' <summary>
''' Builds the item list for a registry export command screen: a root key combo, a subkey text box,
''' a .reg file name from a save dialog, an overwrite check box and a help item last. Items are
''' filled one at a time and appended to the collection's Item array with ReDim Preserve, so array
''' order is build order. Syntax positions come from the shared globalNextSyntaxPosition_ counter,
''' and the subkey is tied to the root key through that item's GUID string.
''' </summary>
Module Reg_Export

    Function InitializeRegExportData() As MyCommandItemCollection
        Dim ret As New MyCommandItemCollection

        ret.ExtractDataOfSelectedItemOnly = False
        ret.IsEndOfBranch = True
        ' Slots begin at 0 because Index starts at -1, so -1 matches no item.
        ret.CurrentlySelectedItemIndex = -1

        Dim Item As New MyCommandItem, Index As Integer = -1

        ' The shared counter moves by one per call, not per item: from 10 it becomes 11, and the
        ' five items below get positions 12 to 16.
        globalNextSyntaxPosition_ += 1
        Dim Syntax As Integer = globalNextSyntaxPosition_

        '=======================================================

        Item = InitializeMyCommandItem()
        Index += 1 : Syntax += 1
        Item.Index = Index
        Item.DisplayName = "root key"
        ' The subkey's DependencyPolicies names this exact string in braces, so both must change
        ' together.
        Item.GUID = "0003-000001"
        Item.ForceTextValueColorToSwitchColor = True
        Item.QuotingGroup = 1
        Item.SharedValuesGroupIndex = 63
        Item.InputControlType = InputControlTypeEnum.ComboBox
        Item.IsRequired = True
        Item.AutoQuote = True
        '-
        IncrementComboIndex(True, True)
        ' A True, True call comes before each combo list, and every entry takes its index argument
        ' from a False, False call.
        SetComboBoxData(Item.ComboBoxItems, "HKLM", "hklm", IncrementComboIndex(False, False))
        SetComboBoxData(Item.ComboBoxItems, "HKCU", "hkcu", IncrementComboIndex(False, False))
        SetComboBoxData(Item.ComboBoxItems, "HKCR", "hkcr", IncrementComboIndex(False, False))
        SetComboBoxData(Item.ComboBoxItems, "HKU", "hku", IncrementComboIndex(False, False))
        SetComboBoxData(Item.ComboBoxItems, "HKCC", "hkcc", IncrementComboIndex(False, False))
        '-
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' The ReDim Preserve below adds one slot and keeps the earlier ones, so Item.Index equals
        ' the slot each item lands in.
        Item.SyntaxPosition = Syntax
        '-
        ReDim Preserve ret.Item(Index) : ret.Item(Index) = Item
        '=======================================================

        Item = InitializeMyCommandItem()
        Index += 1 : Syntax += 1
        Item.Index = Index
        Item.DisplayName = "subkey"
        Item.Switch = "\"
        Item.DependencyPolicies = "{0003-000001}^1~2"
        Item.QuotingGroup = 1
        Item.SharedValuesGroupIndex = 64
        Item.InputControlType = InputControlTypeEnum.TextBox
        Item.IsRequired = True
        Item.AutoQuote = True
        ' With these two flags and QuotingGroup 1 shared with the root key, the subkey is set up
        ' to join the root key's text behind the backslash switch.
        Item.ConcatenateTextValueToPrevText = True
        Item.ConcatenateSwitchToPrevText = True
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = Syntax
        '-
        ReDim Preserve ret.Item(Index) : ret.Item(Index) = Item
        '=======================================================

        Item = InitializeMyCommandItem()
        Index += 1 : Syntax += 1
        Item.Index = Index
        Item.DisplayName = "file Name"
        Item.InputControlType = InputControlTypeEnum.TextBox
        ' FileSave rather than the import screen's FileOpen; the filter uses the
        ' description|pattern format of .NET file dialogs.
        Item.BrowseDialogType = BrowseDialogTypeStruct.FileSave
        Item.IsRequired = True
        Item.AutoQuote = True
        Item.FileFilterString = "Registry files (*.reg)|*.reg"
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = Syntax
        '-
        ReDim Preserve ret.Item(Index) : ret.Item(Index) = Item
        '=======================================================

        Item = InitializeMyCommandItem()
        Index += 1 : Syntax += 1
        Item.Index = Index
        Item.DisplayName = "overwrite existing file without prompting"
        Item.Switch = "/y"
        Item.InputControlType = InputControlTypeEnum.CheckBox
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = Syntax
        '-
        ReDim Preserve ret.Item(Index) : ret.Item(Index) = Item
        '=======================================================

        Dim HelpItem As New MyCommandItem
        ' Made with New instead of InitializeMyCommandItem, so only the fields set below differ
        ' from the type's defaults.
        Index += 1 : Syntax += 1
        HelpItem.Index = Index
        HelpItem.DisplayName = "Help"
        HelpItem.Switch = "/?"
        HelpItem.ExecuteOnDBLClick = True
        HelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        HelpItem.IsHelpItem = True
        HelpItem.SyntaxPosition = Syntax
        '-
        ReDim Preserve ret.Item(Index) : ret.Item(Index) = HelpItem
        '=======================================================

        ret.Count = Index + 1

        ' Count was set to Index + 1, which is 5 here since the last slot is 4.
        Return ret

    End Function

End Module
