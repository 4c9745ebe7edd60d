''' <summary>
''' Builds the field list for a command that sets an interface's security options: a required
''' interface name, an encryption level chosen from four entries, enabled or disabled switches for
''' PAP, CHAP, MS-CHAP v2 and pre-shared keys, the pre-shared key text, and a help entry. The
''' encryption list is filled entry by entry, while the four switches reuse the shared
''' enabledDisabledCombo_ list. All eight entries follow the same index and syntax-position pattern,
''' so Count ends at 8.
''' </summary>
Module RemoteAccess_DemandDial_Set_SecurityOptions

    Public Function InitializeNetshRemoteAccessDemandDialSetSecurityOptionsData() As MyCommandItemCollection
        Dim item As MyCommandItem
        Dim collection As MyCommandItemCollection
        ' These three collection settings match every builder shown here, and the -1 leaves no
        ' entry selected at the start.
        collection.ExtractDataOfSelectedItemOnly = False
        collection.IsEndOfBranch = True
        collection.CurrentlySelectedItemIndex = -1
        item = New MyCommandItem
        Dim itemIndex As Int32 = -1
        ' With the counter at 50 beforehand, it becomes 51; name gets 52, encryption 53, pap 54,
        ' chap 55, mschapv2 56, psk 57, secret 58 and help 59.
        globalNextSyntaxPosition_ += 1
        Dim syntaxPosition As Int32 = globalNextSyntaxPosition_

        item = InitializeMyCommandItem()
        itemIndex += 1
        syntaxPosition += 1
        item.Index = itemIndex
        item.DisplayName = "Interface Name"
        item.Switch = "name="
        ' Same group 49 as the interface-name items in the credentials and interface builders.
        item.SharedValuesGroupIndex = 49
        item.InputControlType = InputControlTypeEnum.TextBox
        item.IsRequired = True
        item.AutoQuote = True
        item.ConcatenateTextValueToPrevText = True
        item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item.SyntaxPosition = syntaxPosition
        ReDim Preserve collection.Item(itemIndex)
        collection.Item(itemIndex) = item

        item = InitializeMyCommandItem()
        itemIndex += 1
        syntaxPosition += 1
        item.Index = itemIndex
        item.DisplayName = "encryption"
        item.Switch = "encryption="
        item.InputControlType = InputControlTypeEnum.TextAndComboBox
        item.IsRequired = True
        ' The (True, True) call comes before the entries, and a separate (False, False) call
        ' supplies the index argument for none, opt, req and max, one call per entry in that
        ' order.
        IncrementComboIndex(True, True)
        SetComboBoxData(item.ComboBoxItems, "None", "none", IncrementComboIndex(False, False))
        SetComboBoxData(item.ComboBoxItems, "Optional", "opt", IncrementComboIndex(False, False))
        SetComboBoxData(item.ComboBoxItems, "Required", "req", IncrementComboIndex(False, False))
        SetComboBoxData(item.ComboBoxItems, "Maximum", "max", IncrementComboIndex(False, False))
        ' The encryption and psk items set no AutoQuote, while the other fields in this builder
        ' do.
        item.ConcatenateTextValueToPrevText = True
        item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item.SyntaxPosition = syntaxPosition
        ReDim Preserve collection.Item(itemIndex)
        collection.Item(itemIndex) = item

        item = InitializeMyCommandItem()
        itemIndex += 1
        syntaxPosition += 1
        item.Index = itemIndex
        item.DisplayName = "PAP Authentication"
        item.Switch = "pap="
        item.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' PAP, CHAP and MS-CHAP v2 all point at the same enabledDisabledCombo_ list instead of
        ' building entries of their own.
        item.ComboBoxItems = enabledDisabledCombo_
        item.IsRequired = True
        item.AutoQuote = True
        item.ConcatenateTextValueToPrevText = True
        item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item.SyntaxPosition = syntaxPosition
        ReDim Preserve collection.Item(itemIndex)
        collection.Item(itemIndex) = item

        item = InitializeMyCommandItem()
        itemIndex += 1
        syntaxPosition += 1
        item.Index = itemIndex
        item.DisplayName = "CHAP Authentication"
        item.Switch = "chap="
        item.InputControlType = InputControlTypeEnum.TextAndComboBox
        item.ComboBoxItems = enabledDisabledCombo_
        item.IsRequired = True
        item.AutoQuote = True
        item.ConcatenateTextValueToPrevText = True
        item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item.SyntaxPosition = syntaxPosition
        ReDim Preserve collection.Item(itemIndex)
        collection.Item(itemIndex) = item

        item = InitializeMyCommandItem()
        itemIndex += 1
        syntaxPosition += 1
        item.Index = itemIndex
        item.DisplayName = "MS-CHAP v2 Authentication"
        item.Switch = "mschapv2="
        item.InputControlType = InputControlTypeEnum.TextAndComboBox
        item.ComboBoxItems = enabledDisabledCombo_
        item.IsRequired = True
        item.AutoQuote = True
        item.ConcatenateTextValueToPrevText = True
        item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item.SyntaxPosition = syntaxPosition
        ReDim Preserve collection.Item(itemIndex)
        collection.Item(itemIndex) = item

        item = InitializeMyCommandItem()
        itemIndex += 1
        syntaxPosition += 1
        item.Index = itemIndex
        item.DisplayName = "Use Pre-Shared Keys"
        item.Switch = "psk="
        item.InputControlType = InputControlTypeEnum.TextAndComboBox
        item.ComboBoxItems = enabledDisabledCombo_
        item.IsRequired = True
        item.ConcatenateTextValueToPrevText = True
        item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item.SyntaxPosition = syntaxPosition
        ReDim Preserve collection.Item(itemIndex)
        collection.Item(itemIndex) = item

        item = InitializeMyCommandItem()
        itemIndex += 1
        syntaxPosition += 1
        item.Index = itemIndex
        item.DisplayName = "Pre-Shared Key"
        ' Placed directly after the psk= switch, so it takes the next syntax position and index 6.
        item.Switch = "secret="
        item.InputControlType = InputControlTypeEnum.TextBox
        item.IsRequired = True
        item.AutoQuote = True
        item.ConcatenateTextValueToPrevText = True
        item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item.SyntaxPosition = syntaxPosition
        ReDim Preserve collection.Item(itemIndex)
        collection.Item(itemIndex) = item

        Dim helpItem As MyCommandItem
        ' Made with New, so none of InitializeMyCommandItem's assignments apply to the help entry.
        helpItem = New MyCommandItem
        itemIndex += 1
        syntaxPosition += 1
        helpItem.Index = itemIndex
        helpItem.DisplayName = "Help"
        helpItem.Switch = "?"
        helpItem.ExecuteOnDBLClick = True
        helpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        helpItem.IsHelpItem = True
        helpItem.SyntaxPosition = syntaxPosition
        ReDim Preserve collection.Item(itemIndex)
        collection.Item(itemIndex) = helpItem

        ' Count is the help entry's index 7 plus one, so 8.
        collection.Count = itemIndex + 1
        Return collection
    End Function

End Module
