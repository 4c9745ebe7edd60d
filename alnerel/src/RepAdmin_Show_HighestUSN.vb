''' <summary>
''' Assembles the input items for a form with a required DSA_List combo of target selectors and text
''' boxes for site, NC and FSMO names that refer to those selectors. It also has a required
''' naming-context box with no switch, and controls for /nocache, /latency, /homeserver:, /u:, /pw:
''' and /retry, ending in a help entry. Each item is created, given the next zero-based index and
''' the next syntax position above globalNextSyntaxPosition_, and appended by enlarging the Item
''' array by one. Count is set after the final append so it equals the number of stored items.
''' </summary>
Module RepAdmin_Show_HighestUSN
    Function InitializeRepAdminShowHighestUSNData() As MyCommandItemCollection
        Dim MyCommandItemCollectionOfRepAdminShowHighestUSN As MyCommandItemCollection
        With MyCommandItemCollectionOfRepAdminShowHighestUSN
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' Starts with no selection, and -1 can never clash with a real index.
            .CurrentlySelectedItemIndex = -1
            Dim HelpItem As MyCommandItem = Nothing
            Dim tmpItem As MyCommandItem = Nothing
            ' itemCounter begins at -1 and syntaxPosition at the shared base. Each item increments
            ' both first, so index 0 gets base + 1, index 1 gets base + 2, and so on.
            Dim itemCounter As Integer = -1
            Dim syntaxPosition As Integer = globalNextSyntaxPosition_
            tmpItem = InitializeMyCommandItem()
            itemCounter += 1
            syntaxPosition += 1
            tmpItem.Index = itemCounter
            tmpItem.DisplayName = "DSA_List"
            tmpItem.InputControlType = InputControlTypeEnum.ComboBox
            ' Here the DSA_List combo is required, while the otherwise identical combo in the
            ' context form is not.
            tmpItem.IsRequired = True
            tmpItem.AutoQuote = True
            ' A single True, True call comes before this combo's entries. Every entry then takes
            ' its third argument from a False, False call, evaluated in listing order.
            IncrementComboIndex(True, True)
            ' Each entry pairs a shown label with a token; the site, NC and FSMO boxes below name
            ' these tokens in their DependencyPolicies.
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
            ' ReDim Preserve enlarges Item to itemCounter + 1 slots and keeps earlier entries, so
            ' the next line writes to a slot that exists.
            ReDim Preserve .Item(itemCounter)
            .Item(itemCounter) = tmpItem
            tmpItem = InitializeMyCommandItem()
            itemCounter += 1
            syntaxPosition += 1
            tmpItem.Index = itemCounter
            tmpItem.DisplayName = "Site name"
            ' Uses the "site:" token, which matches the "All DSAs in site" combo entry.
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
            ' One comma-separated entry per NC token: nc:, pnc: and mnc:.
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
            ' Refers to four FSMO tokens but not fsmo_dnm: or fsmo_schema:, and unlike the site
            ' and NC boxes it is not required.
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
            ' Has no Switch and no DependencyPolicies, unlike the boxes above, and is required. It
            ' uses the group 4 background, which no other item in this form uses.
            tmpItem.DisplayName = "Naming context"
            tmpItem.AutoQuote = True
            tmpItem.IsRequired = True
            tmpItem.InputControlType = InputControlTypeEnum.TextBox
            tmpItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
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
            tmpItem.DisplayName = "Latency"
            ' A plain checkbox switch in the same colour group as /nocache.
            tmpItem.Switch = "/latency"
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
            ' Shared group numbers 5, 6 and 74 on /u:, /pw: and /retry match the other modules
            ' here.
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
            ' Refers to the /u: switch of the Domain\User item above.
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
            ' Built from Nothing rather than InitializeMyCommandItem, so none of that helper's
            ' settings apply. The index still follows on to 11, after ten regular items at 0
            ' through 10.
            HelpItem = Nothing
            itemCounter += 1
            syntaxPosition += 1
            HelpItem.Index = itemCounter
            HelpItem.DisplayName = "Help"
            HelpItem.Switch = "/help:showutdvec"
            HelpItem.ExecuteOnDBLClick = True
            HelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
            HelpItem.IsHelpItem = True
            ' Set to the base position itself rather than the counted syntaxPosition.
            HelpItem.SyntaxPosition = globalNextSyntaxPosition_
            ReDim Preserve .Item(itemCounter)
            .Item(itemCounter) = HelpItem
            ' With the help entry at index 11, Count becomes 12.
            .Count = itemCounter + 1
        End With
        Return MyCommandItemCollectionOfRepAdminShowHighestUSN
    End Function
End Module
