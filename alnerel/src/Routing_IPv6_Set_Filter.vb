''' <summary>
''' Builds the leaf parameter list for setting an IPv6 filter, with five entries in order: interface
''' name, filter type, filter action, fragment checking, then Help. It follows the same steps as the
''' delete-filter list. The shared globalNextSyntaxPosition_ is advanced once as a base, and a local
''' SyntaxPos steps by one per entry. Entries from InitializeMyCommandItem are copied into an array
''' grown with ReDim Preserve, and IsEndOfBranch is set on the result. Its first two entries match
''' that list's first two field for field.
''' </summary>
Module Routing_IPv6_Set_Filter

    Public Function InitializeNetshRoutingIPv6SetFilterData() As MyCommandItemCollection
        Dim CommandCollection As New MyCommandItemCollection
        CommandCollection.ExtractDataOfSelectedItemOnly = False
        CommandCollection.IsEndOfBranch = True
        CommandCollection.CurrentlySelectedItemIndex = -1
        Dim InstanceMyCommandItem As New MyCommandItem
        Dim ItemIndex As Integer = -1
        Dim SyntaxPos As Integer
        ' If the counter held 9, it becomes 10 here and the five entries take positions 11 to 15;
        ' the counter itself is not advanced further.
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
        SyntaxPos = globalNextSyntaxPosition_

        InstanceMyCommandItem = InitializeMyCommandItem()

        ItemIndex = ItemIndex + 1
        SyntaxPos = SyntaxPos + 1
        InstanceMyCommandItem.Index = ItemIndex
        InstanceMyCommandItem.DisplayName = "Interface Name"
        InstanceMyCommandItem.Switch = "name="
        ' Shares group 43 with the Interface Name entry of the delete-filter list.
        InstanceMyCommandItem.SharedValuesGroupIndex = 43 'network interface index
        InstanceMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        InstanceMyCommandItem.BrowseDialogType = BrowseDialogTypeStruct.NicName
        InstanceMyCommandItem.IsRequired = True
        InstanceMyCommandItem.AutoQuote = True
        InstanceMyCommandItem.ConcatenateTextValueToPrevText = True
        InstanceMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        InstanceMyCommandItem.SyntaxPosition = SyntaxPos

        ReDim Preserve CommandCollection.Item(ItemIndex)
        CommandCollection.Item(ItemIndex) = InstanceMyCommandItem



        InstanceMyCommandItem = InitializeMyCommandItem()

        ItemIndex = ItemIndex + 1
        SyntaxPos = SyntaxPos + 1
        InstanceMyCommandItem.Index = ItemIndex
        InstanceMyCommandItem.DisplayName = "Filter Type"
        InstanceMyCommandItem.Switch = "filtertype="
        InstanceMyCommandItem.InputControlType = InputControlTypeEnum.ComboBox
        InstanceMyCommandItem.IsRequired = True
        IncrementComboIndex(True, True) 'Initialize the index combo index
        SetComboBoxData(InstanceMyCommandItem.ComboBoxItems, "Input", "input", IncrementComboIndex(False, False))
        SetComboBoxData(InstanceMyCommandItem.ComboBoxItems, "Output", "output", IncrementComboIndex(False, False))
        SetComboBoxData(InstanceMyCommandItem.ComboBoxItems, "Dial", "dial", IncrementComboIndex(False, False))
        InstanceMyCommandItem.ConcatenateTextValueToPrevText = True
        InstanceMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        InstanceMyCommandItem.SyntaxPosition = SyntaxPos

        ReDim Preserve CommandCollection.Item(ItemIndex)
        CommandCollection.Item(ItemIndex) = InstanceMyCommandItem


        InstanceMyCommandItem = InitializeMyCommandItem()

        ItemIndex = ItemIndex + 1
        SyntaxPos = SyntaxPos + 1
        InstanceMyCommandItem.Index = ItemIndex
        InstanceMyCommandItem.DisplayName = "Filter Action"
        InstanceMyCommandItem.Switch = "action="
        InstanceMyCommandItem.InputControlType = InputControlTypeEnum.ComboBox
        InstanceMyCommandItem.IsRequired = True
        ' Resetting again before the action options restarts numbering for this entry rather than
        ' continuing after the three filter type options.
        IncrementComboIndex(True, True) 'Initialize the index combo index
        ' Each option pairs a descriptive label with the short value forward or drop.
        SetComboBoxData(InstanceMyCommandItem.ComboBoxItems, "Unmatched packets are forwarded", "forward", IncrementComboIndex(False, False))
        SetComboBoxData(InstanceMyCommandItem.ComboBoxItems, "Unmatched packets are dropped", "drop", IncrementComboIndex(False, False))
        InstanceMyCommandItem.ConcatenateTextValueToPrevText = True
        InstanceMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        InstanceMyCommandItem.SyntaxPosition = SyntaxPos

        ReDim Preserve CommandCollection.Item(ItemIndex)
        CommandCollection.Item(ItemIndex) = InstanceMyCommandItem


        InstanceMyCommandItem = InitializeMyCommandItem()

        ItemIndex = ItemIndex + 1
        SyntaxPos = SyntaxPos + 1
        InstanceMyCommandItem.Index = ItemIndex
        InstanceMyCommandItem.DisplayName = "Fragment Checking"
        InstanceMyCommandItem.Switch = "fragcheck="
        ' Fragment Checking is a TextBox given no combo options, unlike the two ComboBox entries
        ' before it.
        InstanceMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        InstanceMyCommandItem.IsRequired = True
        InstanceMyCommandItem.AutoQuote = True
        InstanceMyCommandItem.ConcatenateTextValueToPrevText = True
        InstanceMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        InstanceMyCommandItem.SyntaxPosition = SyntaxPos

        ReDim Preserve CommandCollection.Item(ItemIndex)
        CommandCollection.Item(ItemIndex) = InstanceMyCommandItem

        ' Help is built with New rather than InitializeMyCommandItem and takes the help color and
        ' IsHelpItem flag; it sits at index 4 after the four parameter entries.
        Dim InstanceMyHelpItem_1 As New MyCommandItem

        ItemIndex = ItemIndex + 1
        SyntaxPos = SyntaxPos + 1
        InstanceMyHelpItem_1.Index = ItemIndex
        InstanceMyHelpItem_1.DisplayName = "Help"
        InstanceMyHelpItem_1.Switch = "?"
        InstanceMyHelpItem_1.ExecuteOnDBLClick = True
        InstanceMyHelpItem_1.PermanentBgColor = globalHelpItemBackgroundColoR_
        InstanceMyHelpItem_1.IsHelpItem = True
        InstanceMyHelpItem_1.SyntaxPosition = SyntaxPos
        ReDim Preserve CommandCollection.Item(ItemIndex)
        CommandCollection.Item(ItemIndex) = InstanceMyHelpItem_1

        ' Four parameter entries plus Help leave ItemIndex at 4, so Count is 5.
        CommandCollection.Count = ItemIndex + 1
        Return CommandCollection
    End Function
End Module
