''' <summary>
''' Builds and returns the list of command items for one input form: a DSA_List combo of target
''' selectors, text boxes for site, NC and FSMO names that refer to those selectors, optional
''' switches /nocache, /homeserver:, /u:, /pw: and /retry, and a closing help entry. Items are made
''' one at a time. Each takes the next zero-based index and the next syntax position counted up from
''' globalNextSyntaxPosition_, and is appended by growing the collection's Item array. Count is
''' written only after the last append, so it matches the array length.
''' </summary>
Module RepAdmin_Show_Context
    Function InitializeRepAdminShowContextData() As MyCommandItemCollection
        Dim MyCommandItemCollectionOfRepAdminShowContext As MyCommandItemCollection
        With MyCommandItemCollectionOfRepAdminShowContext
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' No item is selected yet; -1 is used because valid item indices start at 0.
            .CurrentlySelectedItemIndex = -1
            Dim HelpItem As MyCommandItem = Nothing
            Dim tmpItem As MyCommandItem = Nothing
            ' itemCounter starts at -1 so the first increment gives index 0. syntaxPosition starts
            ' at the shared base, so the first item lands at base + 1. For example, with a base of
            ' 20 the nine regular items take positions 21 through 29.
            Dim itemCounter As Integer = -1
            Dim syntaxPosition As Integer = globalNextSyntaxPosition_
            tmpItem = InitializeMyCommandItem()
            itemCounter += 1
            syntaxPosition += 1
            tmpItem.Index = itemCounter
            tmpItem.DisplayName = "DSA_List"
            tmpItem.InputControlType = InputControlTypeEnum.ComboBox
            tmpItem.AutoQuote = True
            ' IncrementComboIndex is called once with True, True before this combo's entries. Each
            ' entry below then gets the result of a False, False call as its third argument,
            ' evaluated in the order the entries are listed.
            IncrementComboIndex(True, True)
            ' Each entry pairs a readable label with the short token that later items name in
            ' their DependencyPolicies, such as "site:" or "nc:". This label is split over two
            ' literals joined with &.
            SetComboBoxData(tmpItem.ComboBoxItems, _
            "All DSAs in the enterprise/forest/config" & _
            "uration set", "*", _
            IncrementComboIndex(False, False))
            SetComboBoxData(tmpItem.ComboBoxItems, "All DSAs in site", "site:", _
            IncrementComboIndex(False, False))
            SetComboBoxData(tmpItem.ComboBoxItems, "All GCs in the enterprise", "gc:", _
            IncrementComboIndex(False, False))
            SetComboBoxData(tmpItem.ComboBoxItems, "All DSAs hosting NC", "nc:", _
            IncrementComboIndex(False, False))
            SetComboBoxData(tmpItem.ComboBoxItems, _
            "All DSAs hosting a partial copy of NC", _
            "pnc:", _
            IncrementComboIndex(False, False))
            SetComboBoxData(tmpItem.ComboBoxItems, _
            "All DSAs hosting a master copy of NC", _
            "mnc:", _
            IncrementComboIndex(False, False))
            SetComboBoxData(tmpItem.ComboBoxItems, "FSMO PDC", "fsmo_pdc:", _
            IncrementComboIndex(False, False))
            SetComboBoxData(tmpItem.ComboBoxItems, "FSMO DNM", "fsmo_dnm:", _
            IncrementComboIndex(False, False))
            SetComboBoxData(tmpItem.ComboBoxItems, "FSMO Schema", "fsmo_schema:", _
            IncrementComboIndex(False, False))
            SetComboBoxData(tmpItem.ComboBoxItems, "FSMO RID", "fsmo_rid:", _
            IncrementComboIndex(False, False))
            SetComboBoxData(tmpItem.ComboBoxItems, "FSMO IM", "fsmo_im:", _
            IncrementComboIndex(False, False))
            SetComboBoxData(tmpItem.ComboBoxItems, "FSMO ISTG", "fsmo_istg:", _
            IncrementComboIndex(False, False))
            tmpItem.ForceTextValueColorToSwitchColor = True
            tmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tmpItem.SyntaxPosition = syntaxPosition
            ' ReDim Preserve grows Item to itemCounter + 1 slots and keeps the items already
            ' stored, so the assignment on the next line is in range. Every item below is added
            ' the same way.
            ReDim Preserve .Item(itemCounter)
            .Item(itemCounter) = tmpItem
            tmpItem = InitializeMyCommandItem()
            itemCounter += 1
            syntaxPosition += 1
            tmpItem.Index = itemCounter
            tmpItem.DisplayName = "Site name"
            ' Begins with "site:", the same token as the value of the "All DSAs in site" combo
            ' entry, which ties this box to that selector.
            tmpItem.DependencyPolicies = "site:^1~2"
            tmpItem.InputControlType = InputControlTypeEnum.TextBox
            tmpItem.AutoQuote = True
            tmpItem.IsRequired = True
            tmpItem.ConcatenateTextValueToPrevText = True
            tmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tmpItem.SyntaxPosition = syntaxPosition
            ReDim Preserve .Item(itemCounter)
            .Item(itemCounter) = tmpItem
            tmpItem = InitializeMyCommandItem()
            itemCounter += 1
            syntaxPosition += 1
            tmpItem.Index = itemCounter
            tmpItem.DisplayName = "NC"
            ' Holds three comma-separated entries, one each for the nc:, pnc: and mnc: combo
            ' tokens, all with the same suffix.
            tmpItem.DependencyPolicies = "nc:^1~2,pnc:^1~2,mnc:^1~2"
            tmpItem.InputControlType = InputControlTypeEnum.TextBox
            tmpItem.AutoQuote = True
            tmpItem.IsRequired = True
            tmpItem.ConcatenateTextValueToPrevText = True
            tmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tmpItem.SyntaxPosition = syntaxPosition
            ReDim Preserve .Item(itemCounter)
            .Item(itemCounter) = tmpItem
            tmpItem = InitializeMyCommandItem()
            itemCounter += 1
            syntaxPosition += 1
            tmpItem.Index = itemCounter
            tmpItem.DisplayName = "FSMO DN/RDN"
            ' Only four of the six FSMO tokens are listed; fsmo_dnm: and fsmo_schema: are absent.
            ' Unlike the site and NC boxes, this item is not marked required.
            tmpItem.DependencyPolicies = _
            "fsmo_pdc:^1~2,fsmo_rid:^1~2,fsmo_im:^1~2,fsmo_istg:^1~2"
            tmpItem.InputControlType = InputControlTypeEnum.TextBox
            tmpItem.AutoQuote = True
            tmpItem.ConcatenateTextValueToPrevText = True
            tmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tmpItem.SyntaxPosition = syntaxPosition
            ReDim Preserve .Item(itemCounter)
            .Item(itemCounter) = tmpItem
            tmpItem = InitializeMyCommandItem()
            itemCounter += 1
            syntaxPosition += 1
            tmpItem.Index = itemCounter
            tmpItem.DisplayName = "No Cache"
            tmpItem.Switch = "/nocache"
            tmpItem.InputControlType = InputControlTypeEnum.CheckBox
            tmpItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            tmpItem.SyntaxPosition = syntaxPosition
            ReDim Preserve .Item(itemCounter)
            .Item(itemCounter) = tmpItem
            tmpItem = InitializeMyCommandItem()
            itemCounter += 1
            syntaxPosition += 1
            tmpItem.Index = itemCounter
            tmpItem.DisplayName = "Home server DNS name"
            tmpItem.Switch = "/homeserver:"
            tmpItem.InputControlType = InputControlTypeEnum.TextAndCheckBox
            tmpItem.ConcatenateTextValueToPrevText = True
            tmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tmpItem.SyntaxPosition = syntaxPosition
            ReDim Preserve .Item(itemCounter)
            .Item(itemCounter) = tmpItem
            tmpItem = InitializeMyCommandItem()
            itemCounter += 1
            syntaxPosition += 1
            tmpItem.Index = itemCounter
            tmpItem.DisplayName = "Domain\User"
            tmpItem.Switch = "/u:"
            tmpItem.AutoQuote = True
            ' Group numbers 5, 6 and 74 go to the /u:, /pw: and /retry items in the same way in
            ' every module of this document.
            tmpItem.SharedValuesGroupIndex = 5
            tmpItem.ConcatenateTextValueToPrevText = True
            tmpItem.InputControlType = InputControlTypeEnum.TextBox
            tmpItem.BrowseDialogType = BrowseDialogTypeStruct.Users
            tmpItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            tmpItem.SyntaxPosition = syntaxPosition
            ReDim Preserve .Item(itemCounter)
            .Item(itemCounter) = tmpItem
            tmpItem = InitializeMyCommandItem()
            itemCounter += 1
            syntaxPosition += 1
            tmpItem.Index = itemCounter
            tmpItem.DisplayName = "User's password"
            ' Names the /u: switch of the Domain\User item above. The password box itself is
            ' required and flagged as a password field.
            tmpItem.DependencyPolicies = "/u:^1~2"
            tmpItem.Switch = "/pw:"
            tmpItem.SharedValuesGroupIndex = 6
            tmpItem.IsRequired = True
            tmpItem.ConcatenateTextValueToPrevText = True
            tmpItem.InputControlType = InputControlTypeEnum.TextBox
            tmpItem.IsPassword = True
            tmpItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            tmpItem.SyntaxPosition = syntaxPosition
            ReDim Preserve .Item(itemCounter)
            .Item(itemCounter) = tmpItem
            tmpItem = InitializeMyCommandItem()
            itemCounter += 1
            syntaxPosition += 1
            tmpItem.Index = itemCounter
            tmpItem.DisplayName = "Retry failed DC binding"
            tmpItem.Switch = "/retry"
            tmpItem.InputControlType = InputControlTypeEnum.CheckBox
            tmpItem.SharedValuesGroupIndex = 74
            tmpItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            tmpItem.SyntaxPosition = syntaxPosition
            ReDim Preserve .Item(itemCounter)
            .Item(itemCounter) = tmpItem
            ' The help entry is reset with Nothing rather than built through
            ' InitializeMyCommandItem, so it gets none of the settings that helper gives other
            ' items. Its index still follows on, which gives 9 here.
            HelpItem = Nothing
            itemCounter += 1
            syntaxPosition += 1
            HelpItem.Index = itemCounter
            HelpItem.DisplayName = "Help"
            HelpItem.Switch = "/help:showctx"
            HelpItem.ExecuteOnDBLClick = True
            HelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
            HelpItem.IsHelpItem = True
            ' The help entry takes the base position globalNextSyntaxPosition_ itself, not the
            ' counted syntaxPosition, so it does not come after the last option in syntax order.
            HelpItem.SyntaxPosition = globalNextSyntaxPosition_
            ReDim Preserve .Item(itemCounter)
            .Item(itemCounter) = HelpItem
            ' Count is one more than the last zero-based index, so items 0 through 9 give Count =
            ' 10.
            .Count = itemCounter + 1
        End With
        Return MyCommandItemCollectionOfRepAdminShowContext
    End Function
End Module
