''' <summary>
''' Builds the leaf parameter list for deleting an IPv6 packet filter, with twelve entries in fixed
''' order: interface name, filter type, source and destination address and prefix length, protocol,
''' source and destination port, ICMP type and code, then Help. The function advances the shared
''' globalNextSyntaxPosition_ once and takes that as a base. Each entry then gets a local position
''' one higher than the last, which is never written back, so the shared counter ends only one above
''' its entry value. Every entry except Help comes from InitializeMyCommandItem and is copied into
''' the array right after the ReDim Preserve that grows it by one. The port and ICMP entries start
''' disabled and carry DependencyPolicies strings that refer to values of the proto= entry. The
''' collection is marked IsEndOfBranch and returned with Count set to the number of entries.
''' </summary>
Module Routing_IPv6_Delete_Filter
    Public Function InitializeNetshRoutingIPv6DeleteFilterData() As MyCommandItemCollection
        Dim CommandCollection As New MyCommandItemCollection
        ' Unlike the parent list in Routing_IPv6_Delete, this list sets
        ' ExtractDataOfSelectedItemOnly to False and marks itself as the end of a branch, and none
        ' of its entries is given a SubCommandsCollection.
        CommandCollection.ExtractDataOfSelectedItemOnly = False
        CommandCollection.IsEndOfBranch = True
        CommandCollection.CurrentlySelectedItemIndex = -1
        Dim InstanceMyCommandItem As New MyCommandItem
        Dim ItemIndex As Integer = -1
        Dim SyntaxPos As Integer
        ' Worked example: if the counter was 5 on entry, it becomes 6 and stays 6, while the
        ' entries below take positions 7 through 18 from the local SyntaxPos alone.
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
        SyntaxPos = globalNextSyntaxPosition_

        ' Each entry is built from InitializeMyCommandItem's result rather than on top of the
        ' previous entry's fields, so combo items and dependency strings set for one entry are not
        ' left on the next.
        InstanceMyCommandItem = InitializeMyCommandItem()

        ItemIndex = ItemIndex + 1
        ' Index and SyntaxPosition both step by one per entry, so each entry's SyntaxPosition is
        ' the base plus its Index plus one; with base 6, Help at index 11 gets 18.
        SyntaxPos = SyntaxPos + 1
        InstanceMyCommandItem.Index = ItemIndex
        InstanceMyCommandItem.DisplayName = "Interface Name"
        InstanceMyCommandItem.Switch = "name="
        ' The same group value 43 is set on the Interface Name entry of the set-filter list, so
        ' both interface entries carry one SharedValuesGroupIndex.
        InstanceMyCommandItem.SharedValuesGroupIndex = 43 'network interface index
        InstanceMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        InstanceMyCommandItem.BrowseDialogType = BrowseDialogTypeStruct.NicName
        InstanceMyCommandItem.IsRequired = True
        InstanceMyCommandItem.AutoQuote = True
        InstanceMyCommandItem.ConcatenateTextValueToPrevText = True
        InstanceMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        InstanceMyCommandItem.SyntaxPosition = SyntaxPos

        ' ReDim Preserve grows the array to ItemIndex plus one slots while keeping earlier
        ' entries; the assignment must come after it or it would index past the end.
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
        ' Resetting before the three SetComboBoxData calls numbers this entry's options from the
        ' start instead of continuing after options set for an earlier entry.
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
        InstanceMyCommandItem.DisplayName = "Source Address"
        InstanceMyCommandItem.Switch = "srcaddr="
        InstanceMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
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
        InstanceMyCommandItem.DisplayName = "Source Prefix Length"
        InstanceMyCommandItem.Switch = "srcprefixlen="
        InstanceMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        InstanceMyCommandItem.IsRequired = True
        InstanceMyCommandItem.AutoQuote = True
        InstanceMyCommandItem.ConcatenateTextValueToPrevText = True
        InstanceMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        InstanceMyCommandItem.SyntaxPosition = SyntaxPos

        ReDim Preserve CommandCollection.Item(ItemIndex)
        CommandCollection.Item(ItemIndex) = InstanceMyCommandItem

        InstanceMyCommandItem = InitializeMyCommandItem()

        'destination address
        ItemIndex = ItemIndex + 1
        SyntaxPos = SyntaxPos + 1
        InstanceMyCommandItem.Index = ItemIndex
        InstanceMyCommandItem.DisplayName = "Destination Address"
        InstanceMyCommandItem.Switch = "dstaddr="
        InstanceMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        InstanceMyCommandItem.IsRequired = True
        InstanceMyCommandItem.AutoQuote = True
        InstanceMyCommandItem.ConcatenateTextValueToPrevText = True
        InstanceMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        InstanceMyCommandItem.SyntaxPosition = SyntaxPos

        ReDim Preserve CommandCollection.Item(ItemIndex)
        CommandCollection.Item(ItemIndex) = InstanceMyCommandItem

        InstanceMyCommandItem = InitializeMyCommandItem()

        'Destination Prefix Length
        ItemIndex = ItemIndex + 1
        SyntaxPos = SyntaxPos + 1
        InstanceMyCommandItem.Index = ItemIndex
        InstanceMyCommandItem.DisplayName = "Destination Prefix Length"
        InstanceMyCommandItem.Switch = "dstprefixlen="
        InstanceMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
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
        InstanceMyCommandItem.DisplayName = "Protocol"
        InstanceMyCommandItem.Switch = "proto="
        InstanceMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        InstanceMyCommandItem.IsRequired = True
        IncrementComboIndex(True, True) 'Initialize the index combo index
        ' These option values, any, icmp, tcp, tcp-est and udp, are the strings that the
        ' DependencyPolicies of the port and ICMP entries below name after proto=.
        SetComboBoxData(InstanceMyCommandItem.ComboBoxItems, "Any", "any", IncrementComboIndex(False, False))
        SetComboBoxData(InstanceMyCommandItem.ComboBoxItems, "ICMP", "icmp", IncrementComboIndex(False, False))
        SetComboBoxData(InstanceMyCommandItem.ComboBoxItems, "TCP", "tcp", IncrementComboIndex(False, False))
        SetComboBoxData(InstanceMyCommandItem.ComboBoxItems, "TCP-EST", "tcp-est", IncrementComboIndex(False, False))
        SetComboBoxData(InstanceMyCommandItem.ComboBoxItems, "UDP", "udp", IncrementComboIndex(False, False))
        InstanceMyCommandItem.ConcatenateTextValueToPrevText = True
        InstanceMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        InstanceMyCommandItem.SyntaxPosition = SyntaxPos

        ReDim Preserve CommandCollection.Item(ItemIndex)
        CommandCollection.Item(ItemIndex) = InstanceMyCommandItem

        InstanceMyCommandItem = InitializeMyCommandItem()

        ItemIndex = ItemIndex + 1
        SyntaxPos = SyntaxPos + 1
        InstanceMyCommandItem.Index = ItemIndex
        InstanceMyCommandItem.DisplayName = "Source Port"
        InstanceMyCommandItem.Switch = "srcport="
        ' The policy holds three comma-separated rules, one for each of the proto= values tcp,
        ' tcp-est and udp. The entry starts disabled and, unlike the entries above it, is not
        ' marked IsRequired here.
        InstanceMyCommandItem.DependencyPolicies = "proto=tcp^13~0,proto=tcp-est^13~0,proto=udp^13~0"
        InstanceMyCommandItem.IsDisabled = True
        InstanceMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        IncrementComboIndex(True, True) 'Initialize the index combo index
        SetComboBoxData(InstanceMyCommandItem.ComboBoxItems, "Any", "0", IncrementComboIndex(False, False))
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
        InstanceMyCommandItem.DisplayName = "Destination Port"
        InstanceMyCommandItem.Switch = "dstport="
        ' Same policy string as Source Port, so both port entries name the same three protocol
        ' values.
        InstanceMyCommandItem.DependencyPolicies = "proto=tcp^13~0,proto=tcp-est^13~0,proto=udp^13~0"
        InstanceMyCommandItem.IsDisabled = True
        InstanceMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        IncrementComboIndex(True, True) 'Initialize the index combo index
        SetComboBoxData(InstanceMyCommandItem.ComboBoxItems, "Any", "0", IncrementComboIndex(False, False))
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
        InstanceMyCommandItem.DisplayName = "ICMP Type"
        InstanceMyCommandItem.Switch = "type="
        ' Only one rule here: the ICMP type and code entries name proto=icmp alone, and neither
        ' port rule mentions icmp.
        InstanceMyCommandItem.DependencyPolicies = "proto=icmp^13~0"
        InstanceMyCommandItem.IsDisabled = True
        InstanceMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        IncrementComboIndex(True, True) 'Initialize the index combo index
        ' The ICMP entries' Any option carries 255, whereas the port entries' Any option carries
        ' 0.
        SetComboBoxData(InstanceMyCommandItem.ComboBoxItems, "Any", "255", IncrementComboIndex(False, False))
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
        InstanceMyCommandItem.DisplayName = "ICMP Code"
        InstanceMyCommandItem.Switch = "code="
        InstanceMyCommandItem.DependencyPolicies = "proto=icmp^13~0"
        InstanceMyCommandItem.IsDisabled = True
        InstanceMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        IncrementComboIndex(True, True) 'Initialize the index combo index
        SetComboBoxData(InstanceMyCommandItem.ComboBoxItems, "Any", "255", IncrementComboIndex(False, False))
        InstanceMyCommandItem.AutoQuote = True
        InstanceMyCommandItem.ConcatenateTextValueToPrevText = True
        InstanceMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        InstanceMyCommandItem.SyntaxPosition = SyntaxPos

        ReDim Preserve CommandCollection.Item(ItemIndex)
        CommandCollection.Item(ItemIndex) = InstanceMyCommandItem

        ' Help is created with New rather than InitializeMyCommandItem. It gets the help
        ' background color and IsHelpItem instead of the group color, and sits last after the
        ' eleven parameter entries.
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

        ' Count follows ItemIndex, so with Help at index 11 it is 12, and adding an entry needs no
        ' change here.
        CommandCollection.Count = ItemIndex + 1
        Return CommandCollection
    End Function
End Module
