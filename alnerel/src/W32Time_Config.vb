''' <summary>
''' Builds and returns the item collection for the w32tm /config branch, one item per switch in
''' display order: the item from InitializeW32TimeComputerSharedSwitchData first, then six option
''' items. Each block follows the same steps: advance itemIx and synPos, fill an item, grow .Item by
''' one with ReDim Preserve, and store the item in the new last slot. Index and SyntaxPosition
''' therefore follow block order, so inserting or moving a block renumbers every later item. Count
''' is set only once, after the last block, so it must stay the last step inside the With.
''' </summary>
Module W32Time_Config
    Function InitializeW32TimeConfigData() As MyCommandItemCollection
        Dim oW32TimeConfig As New MyCommandItemCollection
        With oW32TimeConfig
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 lies below the 0-based indices assigned below, so it matches no item and nothing
            ' starts out selected.
            .CurrentlySelectedItemIndex = -1
            Dim oCmdItem As New MyCommandItem
            Dim itemIx As Integer = -1
            ' Both counters are bumped before use, so the first item gets Index 0 and
            ' SyntaxPosition 3; the seven items here end at Index 6 and position 9.
            Dim synPos As Integer = 2 'syntax position

            'command switch 'w32tm /config'
            itemIx += 1
            synPos += 1
            ReDim Preserve .Item(itemIx)
            ' The shared item comes from another function with its own numbering, so its Index and
            ' SyntaxPosition are overwritten next to match this slot (0 and 3).
            .Item(itemIx) = InitializeW32TimeComputerSharedSwitchData()
            .Item(itemIx).Index = itemIx : .Item(itemIx).SyntaxPosition = synPos

            'Update
            oCmdItem = InitializeMyCommandItem()
            itemIx += 1
            synPos += 1
            oCmdItem.Index = itemIx
            oCmdItem.DisplayName = "Update"
            oCmdItem.Switch = "/update"
            oCmdItem.InputControlType = InputControlTypeEnum.CheckBox
            oCmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            oCmdItem.SyntaxPosition = synPos
            ' ReDim Preserve grows .Item to itemIx + 1 slots and keeps the earlier entries; the
            ' store must come after it, because slot itemIx does not exist until then.
            ReDim Preserve .Item(itemIx)
            .Item(itemIx) = oCmdItem

            'Manual peer list
            oCmdItem = InitializeMyCommandItem()
            itemIx += 1
            synPos += 1
            oCmdItem.Index = itemIx
            oCmdItem.DisplayName = "Manual peer list"
            ' In these files every item whose switch ends in a colon also sets
            ' ConcatenateTextValueToPrevText, and no item whose switch lacks the colon does; keep
            ' that pairing when adding switches.
            oCmdItem.Switch = "/manualpeerlist:"
            oCmdItem.AutoQuote = True
            oCmdItem.InputControlType = InputControlTypeEnum.TextBox
            oCmdItem.ConcatenateTextValueToPrevText = True
            oCmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            oCmdItem.SyntaxPosition = synPos
            ReDim Preserve .Item(itemIx)
            .Item(itemIx) = oCmdItem

            'Sync from flags
            oCmdItem = InitializeMyCommandItem()
            itemIx += 1
            synPos += 1
            oCmdItem.Index = itemIx
            oCmdItem.DisplayName = "Sync from flags"
            oCmdItem.Switch = "/syncfromflags:"
            oCmdItem.AutoQuote = True
            oCmdItem.InputControlType = InputControlTypeEnum.TextBox
            oCmdItem.ConcatenateTextValueToPrevText = True
            oCmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            oCmdItem.SyntaxPosition = synPos
            ReDim Preserve .Item(itemIx)
            .Item(itemIx) = oCmdItem

            'Local clock dispersion
            oCmdItem = InitializeMyCommandItem()
            itemIx += 1
            synPos += 1
            oCmdItem.Index = itemIx
            oCmdItem.DisplayName = "Local clock dispersion (seconds)"
            oCmdItem.Switch = "/localclockdispersion:"
            oCmdItem.AutoQuote = True
            oCmdItem.InputControlType = InputControlTypeEnum.TextBox
            oCmdItem.ConcatenateTextValueToPrevText = True
            oCmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            oCmdItem.SyntaxPosition = synPos
            ReDim Preserve .Item(itemIx)
            .Item(itemIx) = oCmdItem

            'Reliable
            oCmdItem = InitializeMyCommandItem()
            itemIx += 1
            synPos += 1
            oCmdItem.Index = itemIx
            oCmdItem.DisplayName = "Reliable"
            oCmdItem.Switch = "/reliable:"
            oCmdItem.InputControlType = InputControlTypeEnum.ComboBox
            ' The choices come from the shared yesNoCombO_ list rather than from entries built in
            ' this function.
            oCmdItem.ComboBoxItems = yesNoCombO_
            oCmdItem.ConcatenateTextValueToPrevText = True
            oCmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            oCmdItem.SyntaxPosition = synPos
            ReDim Preserve .Item(itemIx)
            .Item(itemIx) = oCmdItem

            'Large phase offset /largephaseoffset - Specifies the maximum amount in milliseconds that the clock can shift 
            'in a single correction. When this limit is exceeded, W32Time will not correct the local clock.
            oCmdItem = InitializeMyCommandItem()
            itemIx += 1
            synPos += 1
            oCmdItem.Index = itemIx
            oCmdItem.DisplayName = "Large phase offset (milliseconds)"
            oCmdItem.Switch = "/largephaseoffset:"
            oCmdItem.AutoQuote = True
            oCmdItem.InputControlType = InputControlTypeEnum.TextBox
            oCmdItem.ConcatenateTextValueToPrevText = True
            oCmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            oCmdItem.SyntaxPosition = synPos
            ReDim Preserve .Item(itemIx)
            .Item(itemIx) = oCmdItem

            ' itemIx holds the last index used, so Count is one more: 6 + 1 = 7 items.
            .Count = itemIx + 1
        End With
        Return oW32TimeConfig
    End Function
End Module ' time sync -w32tm /config
