''' <summary>
''' Builds the item collection for the PPP options set command: an interface name text field, three
''' on/off list fields and a help entry at the end. Each call moves the shared syntax position
''' counter up by one, then numbers its own items from a local copy, so positions depend on how many
''' builders ran before it. Every entry gets its array index and its syntax position in the same
''' step, so the two always advance together. The collection is marked as the end of a branch, and
''' no item starts selected.
''' </summary>
Module RemoteAccess_DemandDial_Set_PPPOptions

    ''' <summary>
    ''' Builds the PPP link fields: the interface name and three required enabled/disabled switches,
    ''' then help.
    ''' </summary>
    Public Function InitializeNetshRemoteAccessDemandDialSetPPPOptionsData() As MyCommandItemCollection
        Dim item As MyCommandItem
        Dim collection As MyCommandItemCollection
        collection.ExtractDataOfSelectedItemOnly = False
        collection.IsEndOfBranch = True
        ' Minus one lies below the first array index of 0, so no item counts as selected at the
        ' start.
        collection.CurrentlySelectedItemIndex = -1
        item = New MyCommandItem
        Dim itemIndex As Int32 = -1
        ' Example: a counter of 30 becomes 31, so the interface name gets 32, LCP 33, compression
        ' 34, multi-link 35 and help 36.
        globalNextSyntaxPosition_ += 1
        Dim syntaxPosition As Int32 = globalNextSyntaxPosition_

        item = InitializeMyCommandItem()
        itemIndex += 1
        syntaxPosition += 1
        item.Index = itemIndex
        item.DisplayName = "Interface Name"
        item.Switch = "name="
        ' Group 49, matching the interface name fields of the other set commands.
        item.SharedValuesGroupIndex = 49
        item.InputControlType = InputControlTypeEnum.TextBox
        item.IsRequired = True
        item.AutoQuote = True
        item.ConcatenateTextValueToPrevText = True
        item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item.SyntaxPosition = syntaxPosition
        ' The array must grow to itemIndex + 1 slots before the store below. Preserve keeps the
        ' items already placed.
        ReDim Preserve collection.Item(itemIndex)
        collection.Item(itemIndex) = item

        item = InitializeMyCommandItem()
        itemIndex += 1
        syntaxPosition += 1
        item.Index = itemIndex
        item.DisplayName = "LCP Extensions"
        item.Switch = "lcp="
        ' This control type takes typed text as well as a choice from the list.
        item.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' All three switches assign the same enabledDisabledCombo_ list, so its entries decide the
        ' choices each one offers.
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
        item.DisplayName = "Software Compression"
        item.Switch = "swc="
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
        ' The label names multi-link negotiation, but the switch text is only multi=.
        item.DisplayName = "Negotiate Multi-Link For Single Connection"
        item.Switch = "multi="
        item.InputControlType = InputControlTypeEnum.TextAndComboBox
        item.ComboBoxItems = enabledDisabledCombo_
        item.IsRequired = True
        item.AutoQuote = True
        item.ConcatenateTextValueToPrevText = True
        item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item.SyntaxPosition = syntaxPosition
        ReDim Preserve collection.Item(itemIndex)
        collection.Item(itemIndex) = item

        Dim helpItem As MyCommandItem
        ' The help entry is made with New rather than InitializeMyCommandItem, so only the fields
        ' set below differ from a fresh instance.
        helpItem = New MyCommandItem
        itemIndex += 1
        ' Help takes the position after the last field, so it follows them all in syntax order.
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

        ' Four fields plus help end at index 4, so Count is 5.
        collection.Count = itemIndex + 1
        Return collection
    End Function

End Module
