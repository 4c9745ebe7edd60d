''' <summary>
''' Builds the field list for a command that sets an interface's connection properties: name, remote
''' host, VPN device, connection type, idle time, redial attempts, redial interval, callback and
''' dial-out restrictions, then a help entry. Three items use a combined text and combo control: the
''' device and connection-type lists are filled entry by entry, while callback reuses the shared
''' enabledDisabledCombo_ list. Each item takes the next zero-based index and syntax position, and
''' the builder ends with ten entries.
''' </summary>
Module RemoteAccess_DemandDial_Set_Interface

    Public Function InitializeNetshRemoteAccessDemandDialSetInterfaceData() As MyCommandItemCollection
        Dim item As MyCommandItem
        Dim collection As MyCommandItemCollection
        collection.ExtractDataOfSelectedItemOnly = False
        collection.IsEndOfBranch = True
        ' -1 lies below the first zero-based index, so no entry starts out selected.
        collection.CurrentlySelectedItemIndex = -1
        item = New MyCommandItem
        Dim itemIndex As Int32 = -1
        globalNextSyntaxPosition_ += 1
        ' The first item gets one more than the counter's new value; with the counter at 30
        ' beforehand, name gets 32 and help gets 41, while the counter itself is left at 31.
        Dim syntaxPosition As Int32 = globalNextSyntaxPosition_

        item = InitializeMyCommandItem()
        itemIndex += 1
        syntaxPosition += 1
        item.Index = itemIndex
        item.DisplayName = "Name"
        item.Switch = "name="
        item.SharedValuesGroupIndex = 49
        item.InputControlType = InputControlTypeEnum.TextBox
        item.IsRequired = True
        item.AutoQuote = True
        item.ConcatenateTextValueToPrevText = True
        item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item.SyntaxPosition = syntaxPosition
        ' ReDim Preserve grows the array by one slot per item and keeps the earlier entries; a
        ' plain ReDim would clear them.
        ReDim Preserve collection.Item(itemIndex)
        collection.Item(itemIndex) = item

        item = InitializeMyCommandItem()
        itemIndex += 1
        syntaxPosition += 1
        item.Index = itemIndex
        item.DisplayName = "Remote Computer Host Name/IP"
        item.Switch = "host="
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
        item.DisplayName = "VPN Device"
        item.Switch = "device="
        item.InputControlType = InputControlTypeEnum.TextAndComboBox
        item.IsRequired = True
        ' The call with (True, True) is made before any entry is added, and each entry's index
        ' argument is the return value of a separate (False, False) call, made once per entry in
        ' the order listed.
        IncrementComboIndex(True, True)
        ' Each entry passes a capitalised label followed by a lower-case token; unlike the plain
        ' text boxes, this item does not set AutoQuote.
        SetComboBoxData(item.ComboBoxItems, "Automatic", "auto", IncrementComboIndex(False, False))
        SetComboBoxData(item.ComboBoxItems, "PPTP", "pptp", IncrementComboIndex(False, False))
        SetComboBoxData(item.ComboBoxItems, "L2TP", "l2tp", IncrementComboIndex(False, False))
        item.ConcatenateTextValueToPrevText = True
        item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item.SyntaxPosition = syntaxPosition
        ReDim Preserve collection.Item(itemIndex)
        collection.Item(itemIndex) = item

        item = InitializeMyCommandItem()
        itemIndex += 1
        syntaxPosition += 1
        item.Index = itemIndex
        item.DisplayName = "Connection Type"
        item.Switch = "conntype="
        item.InputControlType = InputControlTypeEnum.TextAndComboBox
        item.IsRequired = True
        ' Same pattern as the device list, with two entries, persistent and dd, and again no
        ' AutoQuote.
        IncrementComboIndex(True, True)
        SetComboBoxData(item.ComboBoxItems, "Persistent", "persistent", IncrementComboIndex(False, False))
        SetComboBoxData(item.ComboBoxItems, "Demand Dial", "dd", IncrementComboIndex(False, False))
        item.ConcatenateTextValueToPrevText = True
        item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item.SyntaxPosition = syntaxPosition
        ReDim Preserve collection.Item(itemIndex)
        collection.Item(itemIndex) = item

        item = InitializeMyCommandItem()
        itemIndex += 1
        syntaxPosition += 1
        item.Index = itemIndex
        item.DisplayName = "Idle Time (Minutes)"
        item.Switch = "idletime="
        ' Idle time, redial attempts and redial interval use plain text boxes with auto-quoting,
        ' like the name and host fields.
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
        item.DisplayName = "Redial Attempts"
        item.Switch = "redialatt="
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
        item.DisplayName = "Redial Interval (Seconds)"
        item.Switch = "redialinterval="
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
        item.DisplayName = "Call back"
        item.Switch = "callback="
        item.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' The callback item takes its entries from the shared enabledDisabledCombo_ list rather
        ' than filling its own, the same list the security-options builder gives its pap, chap,
        ' mschapv2 and psk items.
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
        item.DisplayName = "Dial-Out Restrictions"
        item.Switch = "restrictions="
        item.InputControlType = InputControlTypeEnum.TextBox
        ' Unlike every other field in this builder, this item does not set IsRequired.
        item.AutoQuote = True
        item.ConcatenateTextValueToPrevText = True
        item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item.SyntaxPosition = syntaxPosition
        ReDim Preserve collection.Item(itemIndex)
        collection.Item(itemIndex) = item

        Dim helpItem As MyCommandItem
        ' Made with New, so none of InitializeMyCommandItem's assignments apply; the help entry
        ' carries only the fields set below.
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

        ' Count ends at 10, one past the help entry's index of 9.
        collection.Count = itemIndex + 1
        Return collection
    End Function

End Module
