''' <summary>
''' Declares the option list for adding an IP packet filter, as one function that fills a fixed-size
''' MyCommandItemCollection and returns it. Each option is built in one reused MyCommandItem
''' variable. The variable is reset with New, filled, stored into its slot, and then the next option
''' starts. Options are written in slot order, and each item's Index equals its slot while its
''' SyntaxPosition is the slot plus six, so slot 0 is at 6 and slot 11 is at 17. Each call builds a
''' new collection, reading only color constants, the browse dialog type and the input control enum
''' from Declarations.
''' </summary>
Module Routing_IP_Add_Filter


#Region "IP Routing Packet Filter Netsh Installation"
    ''' <summary>
    ''' Builds the option list for adding a packet filter: twelve items in SyntaxPosition order 6 to
    ''' 17, with help last.
    ''' </summary>
    Function InitializeNetshRoutingIPAddFilterData() As MyCommandItemCollection

        ' The collection is declared here and every field it needs is set below, so the caller
        ' gets a fully filled list on each call.
        Dim TmpCommandItemCollection As MyCommandItemCollection
        ' ReDim takes the upper bound, so Item(11) gives twelve slots, 0 to 11. Count on the next
        ' line must match that length when items are added or removed.
        ReDim TmpCommandItemCollection.Item(11)
        TmpCommandItemCollection.Count = 12
        ' This is False here but True in the IPX command level, and IsEndOfBranch on the next line
        ' is set here but not there; these two flags are where option lists differ from command
        ' lists.
        TmpCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        ' No item in this list sets SubCommandsCollection, unlike the command-level entries that
        ' each point to a child list, which fits this list being marked as the end of a branch.
        TmpCommandItemCollection.IsEndOfBranch = True
        ' -1 lies outside 0 to Count-1, so no item starts selected.
        TmpCommandItemCollection.CurrentlySelectedItemIndex = -1
        TmpCommandItemCollection.ParentName = "DNSCMD /ZoneAdd"

        '''''''''''''''''''''''''''''''
        Dim ThisCommandItem As MyCommandItem
        ' Index always equals the slot the item is stored in. Keep both in step when reordering.
        ThisCommandItem.Index = 0
        ThisCommandItem.DisplayName = "Interface Name"
        ' Every option Switch here ends in an equals sign, in the netsh key=value form. Help's "?"
        ' is the only switch without one.
        ThisCommandItem.Switch = "name="
        ' Group index 43 is also set on the interface items of the interface and route lists, so
        ' all of them carry the same group value.
        ThisCommandItem.SharedValuesGroupIndex = 43
        ThisCommandItem.ConcatenateTextValueToPrevText = True
        ' This is the only item in this list with a browse dialog; the address, mask, port, type
        ' and code items have none.
        ThisCommandItem.BrowseDialogType = alnerel.Declarations.BrowseDialogTypeStruct.NicName
        ThisCommandItem.InputControlType = InputControlTypeEnum.TextBox
        ' AutoQuote is set on each text-box option in this list, while the two combo-box options,
        ' filter type and protocol, leave it unset.
        ThisCommandItem.AutoQuote = True
        ThisCommandItem.IsRequired = True
        ' Items with the same background color form one visual group. Interface and filter type
        ' are first, then addresses and masks, then protocol, then ports, type and code.
        ThisCommandItem.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        ThisCommandItem.SyntaxPosition = 6
        ' The store slot, the Index above and SyntaxPosition 6 move together. Slot k always
        ' carries SyntaxPosition k + 6, so moving an item means changing all three.
        TmpCommandItemCollection.Item(0) = ThisCommandItem
        '''''''''''''''''''''''''''''''
        ThisCommandItem = New MyCommandItem
        ThisCommandItem.Index = 1
        ThisCommandItem.DisplayName = "Filter Type"
        ThisCommandItem.Switch = "filtertype="
        ' Only the two TextAndComboBox items in this list fill ComboBoxItems; every text-box item
        ' leaves it empty.
        ThisCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' The bound 2 gives three choices, matching Count = 3. Each choice pairs a label such as
        ' "Input" with its Switch value INPUT.
        ReDim ThisCommandItem.ComboBoxItems.Item(2)
        ThisCommandItem.ComboBoxItems.Count = 3
        ThisCommandItem.ComboBoxItems.Item(0).DisplayName = "Dial-up"
        ThisCommandItem.ComboBoxItems.Item(0).Switch = "DIAL"
        ThisCommandItem.ComboBoxItems.Item(1).DisplayName = "Input"
        ThisCommandItem.ComboBoxItems.Item(1).Switch = "INPUT"
        ThisCommandItem.ComboBoxItems.Item(2).DisplayName = "Output"
        ThisCommandItem.ComboBoxItems.Item(2).Switch = "OUTPUT"
        ThisCommandItem.ConcatenateTextValueToPrevText = True
        ThisCommandItem.IsRequired = True
        ' Filter type stays in color group 1 with the interface name, even though it is a choice
        ' list rather than a text box.
        ThisCommandItem.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        ThisCommandItem.SyntaxPosition = 7
        TmpCommandItemCollection.Item(1) = ThisCommandItem
        '''''''''''''''''''''''''''''''
        ThisCommandItem = New MyCommandItem
        ThisCommandItem.Index = 2
        ' Source and destination address and mask share color group 2 and take positions 8 to 11,
        ' ordered source before destination and address before mask.
        ThisCommandItem.DisplayName = "Source Address"
        ThisCommandItem.Switch = "srcaddr="
        ThisCommandItem.InputControlType = InputControlTypeEnum.TextBox
        ThisCommandItem.AutoQuote = True
        ThisCommandItem.ConcatenateTextValueToPrevText = True
        ThisCommandItem.IsRequired = True
        ThisCommandItem.PermanentBgColor = Declarations.globalItemGroup_2_BackgroundColoR_
        ThisCommandItem.SyntaxPosition = 8
        TmpCommandItemCollection.Item(2) = ThisCommandItem
        '''''''''''''''''''''''''''''''
        ThisCommandItem = New MyCommandItem
        ThisCommandItem.Index = 3
        ThisCommandItem.DisplayName = "Source Mask"
        ThisCommandItem.Switch = "srcmask="
        ThisCommandItem.InputControlType = InputControlTypeEnum.TextBox
        ThisCommandItem.AutoQuote = True
        ThisCommandItem.ConcatenateTextValueToPrevText = True
        ThisCommandItem.IsRequired = True
        ThisCommandItem.PermanentBgColor = Declarations.globalItemGroup_2_BackgroundColoR_
        ThisCommandItem.SyntaxPosition = 9
        TmpCommandItemCollection.Item(3) = ThisCommandItem
        '''''''''''''''''''''''''''''''
        ThisCommandItem = New MyCommandItem
        ThisCommandItem.Index = 4
        ThisCommandItem.DisplayName = "Destination Address"
        ThisCommandItem.Switch = "dstaddr="
        ThisCommandItem.InputControlType = InputControlTypeEnum.TextBox
        ThisCommandItem.AutoQuote = True
        ThisCommandItem.ConcatenateTextValueToPrevText = True
        ThisCommandItem.IsRequired = True
        ThisCommandItem.PermanentBgColor = Declarations.globalItemGroup_2_BackgroundColoR_
        ThisCommandItem.SyntaxPosition = 10
        TmpCommandItemCollection.Item(4) = ThisCommandItem
        '''''''''''''''''''''''''''''''
        ThisCommandItem = New MyCommandItem
        ThisCommandItem.Index = 5
        ThisCommandItem.DisplayName = "Destination Mask"
        ThisCommandItem.Switch = "dstmask="
        ThisCommandItem.InputControlType = InputControlTypeEnum.TextBox
        ThisCommandItem.AutoQuote = True
        ThisCommandItem.ConcatenateTextValueToPrevText = True
        ThisCommandItem.IsRequired = True
        ThisCommandItem.PermanentBgColor = Declarations.globalItemGroup_2_BackgroundColoR_
        ThisCommandItem.SyntaxPosition = 11
        TmpCommandItemCollection.Item(5) = ThisCommandItem
        '''''''''''''''''''''''''''''''
        ThisCommandItem = New MyCommandItem
        ThisCommandItem.Index = 6
        ThisCommandItem.DisplayName = "Protocol"
        ThisCommandItem.Switch = "proto="
        ' Protocol is the only item in color group 3, at position 12, between the address block
        ' ending at 11 and the port block starting at 13.
        ThisCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' The bound 4 gives five protocol choices, matching Count = 5.
        ReDim ThisCommandItem.ComboBoxItems.Item(4)
        ThisCommandItem.ComboBoxItems.Count = 5
        ' Choices are held in slots 0 to 4, so inserting a protocol shifts the later slots and
        ' needs the ReDim bound and Count raised together, for example to 5 and 6.
        ThisCommandItem.ComboBoxItems.Item(0).DisplayName = "Any"
        ThisCommandItem.ComboBoxItems.Item(0).Switch = "ANY"
        ThisCommandItem.ComboBoxItems.Item(1).DisplayName = "ICMP"
        ThisCommandItem.ComboBoxItems.Item(1).Switch = "ICMP"
        ThisCommandItem.ComboBoxItems.Item(2).DisplayName = "TCP"
        ThisCommandItem.ComboBoxItems.Item(2).Switch = "TCP"
        ThisCommandItem.ComboBoxItems.Item(3).DisplayName = "TCP-EST"
        ThisCommandItem.ComboBoxItems.Item(3).Switch = "TCP-EST"
        ThisCommandItem.ComboBoxItems.Item(4).DisplayName = "UDP"
        ThisCommandItem.ComboBoxItems.Item(4).Switch = "UDP"
        ThisCommandItem.IsRequired = True
        ThisCommandItem.ConcatenateTextValueToPrevText = True
        ThisCommandItem.PermanentBgColor = Declarations.globalItemGroup_3_BackgroundColoR_
        ThisCommandItem.SyntaxPosition = 12
        TmpCommandItemCollection.Item(6) = ThisCommandItem
        '''''''''''''''''''''''''''''''
        ThisCommandItem = New MyCommandItem
        ThisCommandItem.Index = 7
        ' Source port, destination port, type and code share color group 4 and take positions 13
        ' to 16 in slot order 7 to 10.
        ThisCommandItem.DisplayName = "Source Port"
        ThisCommandItem.Switch = "srcport="
        ' From here on IsRequired is not set, so source port, destination port, type and code are
        ' the optional options of this list.
        ThisCommandItem.InputControlType = InputControlTypeEnum.TextBox
        ThisCommandItem.AutoQuote = True
        ThisCommandItem.ConcatenateTextValueToPrevText = True
        ThisCommandItem.PermanentBgColor = Declarations.globalItemGroup_4_BackgroundColoR_
        ThisCommandItem.SyntaxPosition = 13
        TmpCommandItemCollection.Item(7) = ThisCommandItem
        '''''''''''''''''''''''''''''''
        ThisCommandItem = New MyCommandItem
        ThisCommandItem.Index = 8
        ThisCommandItem.DisplayName = "Destination Port"
        ThisCommandItem.Switch = "dstport="
        ThisCommandItem.InputControlType = InputControlTypeEnum.TextBox
        ThisCommandItem.AutoQuote = True
        ThisCommandItem.ConcatenateTextValueToPrevText = True
        ThisCommandItem.PermanentBgColor = Declarations.globalItemGroup_4_BackgroundColoR_
        ThisCommandItem.SyntaxPosition = 14
        TmpCommandItemCollection.Item(8) = ThisCommandItem
        '''''''''''''''''''''''''''''''
        ThisCommandItem = New MyCommandItem
        ThisCommandItem.Index = 9
        ThisCommandItem.DisplayName = "Type"
        ThisCommandItem.Switch = "type="
        ThisCommandItem.InputControlType = InputControlTypeEnum.TextBox
        ThisCommandItem.AutoQuote = True
        ThisCommandItem.ConcatenateTextValueToPrevText = True
        ThisCommandItem.PermanentBgColor = Declarations.globalItemGroup_4_BackgroundColoR_
        ThisCommandItem.SyntaxPosition = 15
        TmpCommandItemCollection.Item(9) = ThisCommandItem
        '''''''''''''''''''''''''''''''
        ThisCommandItem = New MyCommandItem
        ' Code is the last real option, at slot 10 and position 16, just before help.
        ThisCommandItem.Index = 10
        ThisCommandItem.DisplayName = "Code"
        ThisCommandItem.Switch = "code="
        ThisCommandItem.InputControlType = InputControlTypeEnum.TextBox
        ThisCommandItem.AutoQuote = True
        ThisCommandItem.ConcatenateTextValueToPrevText = True
        ThisCommandItem.PermanentBgColor = Declarations.globalItemGroup_4_BackgroundColoR_
        ThisCommandItem.SyntaxPosition = 16
        TmpCommandItemCollection.Item(10) = ThisCommandItem
        '''''''''''''''''''''''''''''''
        ThisCommandItem = New MyCommandItem
        ' Help sets neither AutoQuote nor ConcatenateTextValueToPrevText. It is the only item in
        ' this list with IsHelpItem and ExecuteOnDBLClick.
        ThisCommandItem.Index = 11
        ThisCommandItem.DisplayName = "Help"
        ' Help sets no InputControlType. It takes the highest SyntaxPosition, 17, so it comes
        ' after every option.
        ThisCommandItem.Switch = "?"
        ThisCommandItem.ExecuteOnDBLClick = True
        ThisCommandItem.PermanentBgColor = Declarations.globalHelpItemBackgroundColoR_
        ThisCommandItem.IsHelpItem = True
        ' This keeps the slot-plus-six rule: slot 11 plus 6 gives 17.
        ThisCommandItem.SyntaxPosition = 17
        TmpCommandItemCollection.Item(11) = ThisCommandItem
        '''''''''''''''''''''''''''''''
        Return TmpCommandItemCollection
    End Function
#End Region


End Module
