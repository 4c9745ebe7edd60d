''' <summary>
''' Builds the two-item parameter list for the tracing command: a required mode item with yes, no
''' and persistent entries, then Help. Like the other list builders, it advances the shared syntax
''' counter by one and numbers its items upward from that value, so its positions depend on how many
''' builders ran before it.
''' </summary>
Module WLAN_Set_Tracing
    ''' <summary>
    ''' One required mode item plus Help, so Count is 2 and the items take indices 0 and 1.
    ''' </summary>
    Public Function InitializeNetshWLANSetTracingData() As MyCommandItemCollection
        Dim currentMyCommandItemCollection As New MyCommandItemCollection
        Dim currentMyCommandItem As MyCommandItem
        currentMyCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        currentMyCommandItemCollection.IsEndOfBranch = True
        currentMyCommandItemCollection.CurrentlySelectedItemIndex = -1

        currentMyCommandItem = New MyCommandItem()
        Dim currentMyCommandItemIndex As Integer = -1
        Dim currentSyntaxPosition As Integer
        ' If the counter holds 10 on entry, it becomes 11, mode gets 12 and Help gets 13.
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
        currentSyntaxPosition = globalNextSyntaxPosition_



        ' The mode item comes from InitializeMyCommandItem. Help below comes from New.
        currentMyCommandItem = InitializeMyCommandItem()
        currentMyCommandItemIndex = currentMyCommandItemIndex + 1
        currentSyntaxPosition = currentSyntaxPosition + 1

        currentMyCommandItem.Index = currentMyCommandItemIndex
        currentMyCommandItem.DisplayName = "mode"
        currentMyCommandItem.Switch = "mode="
        currentMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' Three options follow, unlike the two-option yes/no lists, so the False, False call runs
        ' three times after this one.
        IncrementComboIndex(True, True)
        SetComboBoxData(currentMyCommandItem.ComboBoxItems, "yes", "yes", IncrementComboIndex(False, False))
        SetComboBoxData(currentMyCommandItem.ComboBoxItems, "no", "no", IncrementComboIndex(False, False))
        SetComboBoxData(currentMyCommandItem.ComboBoxItems, "persistent", "persistent", IncrementComboIndex(False, False))
        ' IsRequired is set after the entries here, but nothing in between reads it, so its place
        ' within the block does not matter.
        currentMyCommandItem.IsRequired = True

        currentMyCommandItem.AutoQuote = True
        currentMyCommandItem.ConcatenateTextValueToPrevText = True
        currentMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        currentMyCommandItem.SyntaxPosition = currentSyntaxPosition

        ReDim Preserve currentMyCommandItemCollection.Item(currentMyCommandItemIndex)
        currentMyCommandItemCollection.Item(currentMyCommandItemIndex) = currentMyCommandItem


        ' Help must stay the last block so that it keeps index 1 and the highest syntax position.
        currentMyCommandItem = New MyCommandItem()
        currentMyCommandItemIndex = currentMyCommandItemIndex + 1
        currentSyntaxPosition = currentSyntaxPosition + 1
        currentMyCommandItem.Index = currentMyCommandItemIndex
        currentMyCommandItem.DisplayName = "Help"
        currentMyCommandItem.Switch = "?"
        currentMyCommandItem.ExecuteOnDBLClick = True
        currentMyCommandItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        currentMyCommandItem.IsHelpItem = True
        currentMyCommandItem.SyntaxPosition = currentSyntaxPosition

        ReDim Preserve currentMyCommandItemCollection.Item(currentMyCommandItemIndex)
        currentMyCommandItemCollection.Item(currentMyCommandItemIndex) = currentMyCommandItem

        ' The last index used is 1, so Count becomes 2 and matches the array's upper bound plus
        ' one.
        currentMyCommandItemCollection.Count = currentMyCommandItemIndex + 1
        InitializeNetshWLANSetTracingData = currentMyCommandItemCollection
    End Function
End Module
