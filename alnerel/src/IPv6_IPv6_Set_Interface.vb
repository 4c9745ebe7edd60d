''' <summary>
''' Builds the item list a command builder uses for a netsh-style set interface command on IPv6: an
''' interface item, 24 settings and a Help entry. Each item carries a label, the switch text that
''' goes into the command, an input control type, any fixed choices and a background colour. One
''' function does all the work in syntax order, block by block. Each block takes a fresh item from
''' InitializeMyCommandItem, fills it, grows the collection's Item array by one with ReDim Preserve
''' and stores the item in the new slot. Two counters shared by every block supply each item's Index
''' and SyntaxPosition, and the collection's Count is written once, after the last item.
''' </summary>
Module IPv6_IPv6_Set_Interface

    ''' <summary>
    ''' Builds a new collection on every call with 26 entries: the interface name, 24 settings and
    ''' Help. They sit at indexes 0 to 25 and syntax positions 7 to 32. The order of the blocks is
    ''' the order of the positions, so inserting one shifts every later index and position up by
    ''' one.
    ''' </summary>
    Public Function InitializeNetshInterfaceIPv6IPv6SetInterfaceData() As MyCommandItemCollection
        ' Every .Item, .Count and flag write in the With block below lands on this one variable.
        ' Its Item array is grown one slot at a time by ReDim Preserve. If Item is still Nothing
        ' when the first ReDim Preserve runs, VB allocates a single slot and has nothing to copy.
        Dim netshInterfaceIPv6IPv6SetInterfaceData As MyCommandItemCollection
        ' The collection is declared without New and filled straight through With. Member writes
        ' on Nothing would throw, so these assignments only work because it is a value type. The
        ' variable built here is what gets returned at the end.
        With netshInterfaceIPv6IPv6SetInterfaceData

            ' The collection-level settings are written once, here, before any item exists. After
            ' this point the function writes only .Item and, at the very end, .Count, so these
            ' values are what the caller receives.
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 sits below the first item index of 0, so no item in the list matches it.
            .CurrentlySelectedItemIndex = -1

            ' A single working item serves the option blocks from Forwarding to ECN capability.
            ' Each block reassigns it from InitializeMyCommandItem, sets its fields and copies it
            ' into the array. The interface item is taken straight from a shared function, and
            ' Help has its own variable.
            Dim netshInterfaceIPv6IPv6SetInterfaceDataItem As New MyCommandItem
            ' Both counters are raised at the top of every block before use. Starting the index at
            ' -1 gives the first option 0, and starting the position at 6 gives it 7. Help ends at
            ' index 25 and position 32.
            Dim netshInterfaceIPv6IPv6SetInterfaceDataIndex As Integer = -1
            ' Position always runs exactly seven ahead of index, because the two counters start
            ' seven apart and each block raises both by one. For example, the interface item is 0
            ' and 7, Metric is 5 and 12, Store is 21 and 28, and Help is 25 and 32.
            Dim netshInterfaceIPv6IPv6SetInterfaceDataSyntaxPosition As Integer = 6
            ' Unlike the option blocks, this first increment pair is not preceded by a fresh item
            ' from InitializeMyCommandItem, because the interface entry is fetched whole from a
            ' shared function below.
            netshInterfaceIPv6IPv6SetInterfaceDataIndex += 1
            netshInterfaceIPv6IPv6SetInterfaceDataSyntaxPosition += 1
            ' ReDim Preserve grows the array to exactly index + 1 slots and keeps the earlier
            ' options. Without Preserve, every entry stored so far would be cleared. The same
            ' grow-then-store pair closes each block below, and the slot written is always the one
            ' just added.
            ReDim Preserve .Item(netshInterfaceIPv6IPv6SetInterfaceDataIndex)
            ' The shared interface-name item is taken as returned. Only its Index, SyntaxPosition
            ' and Switch are overwritten below for this list; every other field keeps whatever the
            ' shared function gave it.
            .Item(netshInterfaceIPv6IPv6SetInterfaceDataIndex) = InitializeNesthInterfaceNameSharedSwitchData()
            ' Index is overwritten to 0 so that the shared item's Index matches the slot it now
            ' occupies. Every later item gets its Index from the same counter that sizes and
            ' addresses its slot, so slot and Index agree across all 26 items.
            .Item(netshInterfaceIPv6IPv6SetInterfaceDataIndex).Index = netshInterfaceIPv6IPv6SetInterfaceDataIndex
            ' Position 7 is the lowest in this list. Options take 8 to 31 and Help takes 32, so
            ' ordering the items by SyntaxPosition gives the same order as the array.
            .Item(netshInterfaceIPv6IPv6SetInterfaceDataIndex).SyntaxPosition = netshInterfaceIPv6IPv6SetInterfaceDataSyntaxPosition
            ' This runs after the shared item is stored, so "interface=" replaces any switch the
            ' shared function supplied.
            .Item(netshInterfaceIPv6IPv6SetInterfaceDataIndex).Switch = "interface="

            ' Forwarding: index 1, position 8. From here on, each option starts from
            ' InitializeMyCommandItem() rather than from the previous option's variable.
            netshInterfaceIPv6IPv6SetInterfaceDataItem = InitializeMyCommandItem()
            ' The working item was replaced just above, so Forwarding starts from what
            ' InitializeMyCommandItem returns, not from the item declared with New at the top.
            netshInterfaceIPv6IPv6SetInterfaceDataIndex += 1
            netshInterfaceIPv6IPv6SetInterfaceDataSyntaxPosition += 1
            ' DisplayName is only the label. The switch text comes from Switch, and the chosen
            ' entry's Switch supplies the value part.
            netshInterfaceIPv6IPv6SetInterfaceDataItem.DisplayName = "Forwarding"
            ' The option switch ends in "=" and the choice switches carry none, so joined they
            ' read forwarding=enabled. Every option in this list follows that split, and the
            ' integer boxes join the same way, for example mtu= with 1280 gives mtu=1280.
            netshInterfaceIPv6IPv6SetInterfaceDataItem.Switch = "forwarding="
            ' Index comes from the same counter that sizes and addresses the array slot at the end
            ' of this block. So item 1 reports Index 1, and a lookup by Index or by slot finds the
            ' same entry.
            netshInterfaceIPv6IPv6SetInterfaceDataItem.Index = netshInterfaceIPv6IPv6SetInterfaceDataIndex
            ' Only the combo types, ComboBox here and TextAndComboBox for Metric, receive a
            ' ComboBoxItems list in this function. The eight TextBox options never write
            ' ComboBoxItems at all.
            netshInterfaceIPv6IPv6SetInterfaceDataItem.InputControlType = InputControlTypeEnum.ComboBox
            ' ReDim with upper bound 1 gives two slots, 0 and 1. That must match the Count on the
            ' next line and the two choices filled below, so adding a choice means raising both
            ' numbers.
            ReDim netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(1)
            ' Count is kept apart from the array length, so editing only one of the two leaves
            ' them disagreeing; here both describe two choices. The plain ReDim above also
            ' discards any ComboBoxItems array the fresh item came with.
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Count = 2
            ' The True, True call runs once per combo option, before any choice is written. Each
            ' choice then takes two calls, DisplayName first and Switch second, both with True as
            ' the second argument. The array has two slots while four calls are made, so the slot
            ' each write lands in depends on keeping exactly this pattern and order.
            IncrementComboIndex(True, True)
            ' Enabled is the first choice written, and its label and switch differ only in the
            ' capital letter. The switch is the lower-case text joined after forwarding=.
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Enabled"
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "enabled"
            ' Disabled is written second. Its switch is the plain disabled used by every
            ' two-choice option, whereas ECN capability sends ecndisabled.
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Disabled"
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "disabled"
            ' Set True on each of the 24 options. The interface item keeps whatever the shared
            ' function gave it for this field, and Help does not set it.
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ConcatenateTextValueToPrevText = True
            ' SyntaxPosition 8 places Forwarding directly after the interface item at 7.
            netshInterfaceIPv6IPv6SetInterfaceDataItem.SyntaxPosition = netshInterfaceIPv6IPv6SetInterfaceDataSyntaxPosition
            ' Every option except Help uses the group 1 background colour.
            netshInterfaceIPv6IPv6SetInterfaceDataItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

            ' The array grows from one slot to two, keeping the interface item in slot 0 and
            ' opening slot 1 for Forwarding.
            ReDim Preserve .Item(netshInterfaceIPv6IPv6SetInterfaceDataIndex)
            ' Storing is the last step of the block, after every Forwarding field has been
            ' written, so the stored entry is complete when the next block starts.
            .Item(netshInterfaceIPv6IPv6SetInterfaceDataIndex) = netshInterfaceIPv6IPv6SetInterfaceDataItem

            ' Router advertisements: index 2, position 9.
            netshInterfaceIPv6IPv6SetInterfaceDataItem = InitializeMyCommandItem()
            ' The working variable was just reset, which drops Forwarding's switch and choices
            ' before Router Advertisements is built in its place.
            netshInterfaceIPv6IPv6SetInterfaceDataIndex += 1
            netshInterfaceIPv6IPv6SetInterfaceDataSyntaxPosition += 1
            ' The label and the switch word differ here. The label speaks of router advertisements
            ' while the switch text is advertise=, which joined with a choice reads
            ' advertise=disabled.
            netshInterfaceIPv6IPv6SetInterfaceDataItem.DisplayName = "Router Advertisments"
            netshInterfaceIPv6IPv6SetInterfaceDataItem.Switch = "advertise="
            netshInterfaceIPv6IPv6SetInterfaceDataItem.Index = netshInterfaceIPv6IPv6SetInterfaceDataIndex
            netshInterfaceIPv6IPv6SetInterfaceDataItem.InputControlType = InputControlTypeEnum.ComboBox
            ' Two slots again, filled with the same Enabled and Disabled pair as Forwarding. The
            ' sizing applies to this item's own fresh ComboBoxItems.
            ReDim netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(1)
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Count = 2
            IncrementComboIndex(True, True)
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Enabled"
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "enabled"
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Disabled"
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "disabled"
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ConcatenateTextValueToPrevText = True
            netshInterfaceIPv6IPv6SetInterfaceDataItem.SyntaxPosition = netshInterfaceIPv6IPv6SetInterfaceDataSyntaxPosition
            netshInterfaceIPv6IPv6SetInterfaceDataItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

            ' The array grows to three slots and Router Advertisements takes slot 2.
            ReDim Preserve .Item(netshInterfaceIPv6IPv6SetInterfaceDataIndex)
            .Item(netshInterfaceIPv6IPv6SetInterfaceDataIndex) = netshInterfaceIPv6IPv6SetInterfaceDataItem

            ' MTU: index 3, position 10. It is an IntTextBox with no choices, so no ComboBoxItems
            ' sizing or IncrementComboIndex calls belong in this block.
            netshInterfaceIPv6IPv6SetInterfaceDataItem = InitializeMyCommandItem()
            ' Like every TextBox block, MTU never writes ComboBoxItems, so it depends on the reset
            ' just above. Without that reset, MTU would still carry the two choices and the Count
            ' left by Router Advertisements.
            netshInterfaceIPv6IPv6SetInterfaceDataIndex += 1
            netshInterfaceIPv6IPv6SetInterfaceDataSyntaxPosition += 1
            netshInterfaceIPv6IPv6SetInterfaceDataItem.DisplayName = "MTU"
            netshInterfaceIPv6IPv6SetInterfaceDataItem.Switch = "mtu="
            netshInterfaceIPv6IPv6SetInterfaceDataItem.Index = netshInterfaceIPv6IPv6SetInterfaceDataIndex
            ' TextBox is used by eight options: MTU, Site ID, Site Prefix Length, Base Reachable
            ' Time, Re-Transmit Time, Duplicate Address Detection Transmits, advertised router
            ' life time and current hop limit.
            netshInterfaceIPv6IPv6SetInterfaceDataItem.InputControlType = InputControlTypeEnum.TextBox
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ConcatenateTextValueToPrevText = True
            netshInterfaceIPv6IPv6SetInterfaceDataItem.SyntaxPosition = netshInterfaceIPv6IPv6SetInterfaceDataSyntaxPosition
            netshInterfaceIPv6IPv6SetInterfaceDataItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' The input type does not change how an item is stored: slot 3 is added and filled
            ' exactly as for the combo options.
            ReDim Preserve .Item(netshInterfaceIPv6IPv6SetInterfaceDataIndex)
            .Item(netshInterfaceIPv6IPv6SetInterfaceDataIndex) = netshInterfaceIPv6IPv6SetInterfaceDataItem

            ' Site ID: index 4, position 11.
            netshInterfaceIPv6IPv6SetInterfaceDataItem = InitializeMyCommandItem()
            ' Site ID starts from the fresh item assigned just above, so nothing typed for MTU or
            ' set on its item carries over. Every TextBox block from here on relies on the same
            ' reset.
            netshInterfaceIPv6IPv6SetInterfaceDataIndex += 1
            netshInterfaceIPv6IPv6SetInterfaceDataSyntaxPosition += 1
            netshInterfaceIPv6IPv6SetInterfaceDataItem.DisplayName = "Site ID"
            ' siteid= takes the typed Site ID; with 1 typed, the joined text reads siteid=1.
            netshInterfaceIPv6IPv6SetInterfaceDataItem.Switch = "siteid="
            netshInterfaceIPv6IPv6SetInterfaceDataItem.Index = netshInterfaceIPv6IPv6SetInterfaceDataIndex
            netshInterfaceIPv6IPv6SetInterfaceDataItem.InputControlType = InputControlTypeEnum.TextBox
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ConcatenateTextValueToPrevText = True
            netshInterfaceIPv6IPv6SetInterfaceDataItem.SyntaxPosition = netshInterfaceIPv6IPv6SetInterfaceDataSyntaxPosition
            netshInterfaceIPv6IPv6SetInterfaceDataItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ReDim Preserve .Item(netshInterfaceIPv6IPv6SetInterfaceDataIndex)
            .Item(netshInterfaceIPv6IPv6SetInterfaceDataIndex) = netshInterfaceIPv6IPv6SetInterfaceDataItem

            ' Metric: index 5, position 12.
            netshInterfaceIPv6IPv6SetInterfaceDataItem = InitializeMyCommandItem()
            netshInterfaceIPv6IPv6SetInterfaceDataIndex += 1
            netshInterfaceIPv6IPv6SetInterfaceDataSyntaxPosition += 1
            netshInterfaceIPv6IPv6SetInterfaceDataItem.DisplayName = "Metric"
            ' metric= is the only switch paired with a TextAndComboBox. With its single fixed
            ' choice, the joined text reads metric=automatic.
            netshInterfaceIPv6IPv6SetInterfaceDataItem.Switch = "metric="
            netshInterfaceIPv6IPv6SetInterfaceDataItem.Index = netshInterfaceIPv6IPv6SetInterfaceDataIndex
            ' TextAndComboBox appears only here among the 24 options. Like the ComboBox options,
            ' it still gets a ComboBoxItems list.
            netshInterfaceIPv6IPv6SetInterfaceDataItem.InputControlType = InputControlTypeEnum.TextAndComboBox
            ' Only one choice here, so the upper bound is 0, giving one slot, and Count is 1.
            ' These match the single Automatic pair below.
            ReDim netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(0)
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Count = 1
            ' The True, True call is made even for a one-entry list, so every combo option opens
            ' its choices with the same call.
            IncrementComboIndex(True, True)
            ' With one choice, this block makes two (False, True) calls after the True, True call.
            ' The two-choice blocks make four, and Router Discovery makes six.
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Automatic"
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "automatic"
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ConcatenateTextValueToPrevText = True
            netshInterfaceIPv6IPv6SetInterfaceDataItem.SyntaxPosition = netshInterfaceIPv6IPv6SetInterfaceDataSyntaxPosition
            netshInterfaceIPv6IPv6SetInterfaceDataItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' The array grows to six slots, 0 to 5, and Metric takes slot 5.
            ReDim Preserve .Item(netshInterfaceIPv6IPv6SetInterfaceDataIndex)
            .Item(netshInterfaceIPv6IPv6SetInterfaceDataIndex) = netshInterfaceIPv6IPv6SetInterfaceDataItem

            ' Firewall: index 6, position 13.
            netshInterfaceIPv6IPv6SetInterfaceDataItem = InitializeMyCommandItem()
            netshInterfaceIPv6IPv6SetInterfaceDataIndex += 1
            netshInterfaceIPv6IPv6SetInterfaceDataSyntaxPosition += 1
            netshInterfaceIPv6IPv6SetInterfaceDataItem.DisplayName = "Firewall"
            ' firewall= joins with enabled or disabled, for example firewall=enabled.
            netshInterfaceIPv6IPv6SetInterfaceDataItem.Switch = "firewall="
            netshInterfaceIPv6IPv6SetInterfaceDataItem.Index = netshInterfaceIPv6IPv6SetInterfaceDataIndex
            netshInterfaceIPv6IPv6SetInterfaceDataItem.InputControlType = InputControlTypeEnum.ComboBox
            ' Same two-slot sizing and Count as Forwarding. Firewall is the third option built on
            ' the Enabled and Disabled pair.
            ReDim netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(1)
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Count = 2
            IncrementComboIndex(True, True)
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Enabled"
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "enabled"
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Disabled"
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "disabled"
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ConcatenateTextValueToPrevText = True
            netshInterfaceIPv6IPv6SetInterfaceDataItem.SyntaxPosition = netshInterfaceIPv6IPv6SetInterfaceDataSyntaxPosition
            netshInterfaceIPv6IPv6SetInterfaceDataItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ReDim Preserve .Item(netshInterfaceIPv6IPv6SetInterfaceDataIndex)
            .Item(netshInterfaceIPv6IPv6SetInterfaceDataIndex) = netshInterfaceIPv6IPv6SetInterfaceDataItem

            ' Site prefix length: index 7, position 14.
            netshInterfaceIPv6IPv6SetInterfaceDataItem = InitializeMyCommandItem()
            netshInterfaceIPv6IPv6SetInterfaceDataIndex += 1
            netshInterfaceIPv6IPv6SetInterfaceDataSyntaxPosition += 1
            netshInterfaceIPv6IPv6SetInterfaceDataItem.DisplayName = "Site Prefix Length"
            ' siteprefixlength= takes the typed length; with 48 typed, the joined text reads
            ' siteprefixlength=48.
            netshInterfaceIPv6IPv6SetInterfaceDataItem.Switch = "siteprefixlength="
            netshInterfaceIPv6IPv6SetInterfaceDataItem.Index = netshInterfaceIPv6IPv6SetInterfaceDataIndex
            ' TextBox like MTU and Site ID, so this block writes no ComboBoxItems and makes no
            ' IncrementComboIndex calls.
            netshInterfaceIPv6IPv6SetInterfaceDataItem.InputControlType = InputControlTypeEnum.TextBox
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ConcatenateTextValueToPrevText = True
            netshInterfaceIPv6IPv6SetInterfaceDataItem.SyntaxPosition = netshInterfaceIPv6IPv6SetInterfaceDataSyntaxPosition
            netshInterfaceIPv6IPv6SetInterfaceDataItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ReDim Preserve .Item(netshInterfaceIPv6IPv6SetInterfaceDataIndex)
            .Item(netshInterfaceIPv6IPv6SetInterfaceDataIndex) = netshInterfaceIPv6IPv6SetInterfaceDataItem

            ' Neighbor unreachability detection: index 8, position 15.
            netshInterfaceIPv6IPv6SetInterfaceDataItem = InitializeMyCommandItem()
            netshInterfaceIPv6IPv6SetInterfaceDataIndex += 1
            netshInterfaceIPv6IPv6SetInterfaceDataSyntaxPosition += 1
            ' The label spells the option out, while the switch is the short form nud=, which
            ' joins as nud=enabled or nud=disabled.
            netshInterfaceIPv6IPv6SetInterfaceDataItem.DisplayName = "Neighbor Un-reachability Detection"
            netshInterfaceIPv6IPv6SetInterfaceDataItem.Switch = "nud="
            netshInterfaceIPv6IPv6SetInterfaceDataItem.Index = netshInterfaceIPv6IPv6SetInterfaceDataIndex
            netshInterfaceIPv6IPv6SetInterfaceDataItem.InputControlType = InputControlTypeEnum.ComboBox
            ' Two slots; this is the fourth option built on the Enabled and Disabled pair.
            ReDim netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(1)
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Count = 2
            IncrementComboIndex(True, True)
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Enabled"
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "enabled"
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Disabled"
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "disabled"
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ConcatenateTextValueToPrevText = True
            netshInterfaceIPv6IPv6SetInterfaceDataItem.SyntaxPosition = netshInterfaceIPv6IPv6SetInterfaceDataSyntaxPosition
            netshInterfaceIPv6IPv6SetInterfaceDataItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' The array reaches nine slots, 0 to 8, with this option in slot 8.
            ReDim Preserve .Item(netshInterfaceIPv6IPv6SetInterfaceDataIndex)
            .Item(netshInterfaceIPv6IPv6SetInterfaceDataIndex) = netshInterfaceIPv6IPv6SetInterfaceDataItem

            ' Base reachable time: index 9, position 16.
            netshInterfaceIPv6IPv6SetInterfaceDataItem = InitializeMyCommandItem()
            netshInterfaceIPv6IPv6SetInterfaceDataIndex += 1
            netshInterfaceIPv6IPv6SetInterfaceDataSyntaxPosition += 1
            netshInterfaceIPv6IPv6SetInterfaceDataItem.DisplayName = "Base Reachable Time"
            ' basereachabletime= takes a typed number; with 30000 typed, the joined text reads
            ' basereachabletime=30000.
            netshInterfaceIPv6IPv6SetInterfaceDataItem.Switch = "basereachabletime="
            netshInterfaceIPv6IPv6SetInterfaceDataItem.Index = netshInterfaceIPv6IPv6SetInterfaceDataIndex
            netshInterfaceIPv6IPv6SetInterfaceDataItem.InputControlType = InputControlTypeEnum.TextBox
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ConcatenateTextValueToPrevText = True
            netshInterfaceIPv6IPv6SetInterfaceDataItem.SyntaxPosition = netshInterfaceIPv6IPv6SetInterfaceDataSyntaxPosition
            netshInterfaceIPv6IPv6SetInterfaceDataItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ReDim Preserve .Item(netshInterfaceIPv6IPv6SetInterfaceDataIndex)
            .Item(netshInterfaceIPv6IPv6SetInterfaceDataIndex) = netshInterfaceIPv6IPv6SetInterfaceDataItem

            ' Re-transmit time: index 10, position 17.
            netshInterfaceIPv6IPv6SetInterfaceDataItem = InitializeMyCommandItem()
            netshInterfaceIPv6IPv6SetInterfaceDataIndex += 1
            netshInterfaceIPv6IPv6SetInterfaceDataSyntaxPosition += 1
            netshInterfaceIPv6IPv6SetInterfaceDataItem.DisplayName = "Re-Transmit Time"
            ' retransmittime= joins with the typed value the same way, for example
            ' retransmittime=1000.
            netshInterfaceIPv6IPv6SetInterfaceDataItem.Switch = "retransmittime="
            netshInterfaceIPv6IPv6SetInterfaceDataItem.Index = netshInterfaceIPv6IPv6SetInterfaceDataIndex
            netshInterfaceIPv6IPv6SetInterfaceDataItem.InputControlType = InputControlTypeEnum.TextBox
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ConcatenateTextValueToPrevText = True
            netshInterfaceIPv6IPv6SetInterfaceDataItem.SyntaxPosition = netshInterfaceIPv6IPv6SetInterfaceDataSyntaxPosition
            netshInterfaceIPv6IPv6SetInterfaceDataItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ReDim Preserve .Item(netshInterfaceIPv6IPv6SetInterfaceDataIndex)
            .Item(netshInterfaceIPv6IPv6SetInterfaceDataIndex) = netshInterfaceIPv6IPv6SetInterfaceDataItem

            ' Duplicate address detection transmits: index 11, position 18.
            netshInterfaceIPv6IPv6SetInterfaceDataItem = InitializeMyCommandItem()
            netshInterfaceIPv6IPv6SetInterfaceDataIndex += 1
            netshInterfaceIPv6IPv6SetInterfaceDataSyntaxPosition += 1
            netshInterfaceIPv6IPv6SetInterfaceDataItem.DisplayName = "Duplicate Address Detection Transmits"
            ' Label and switch differ: the label spells out the name while dadtransmits= is the
            ' short form. With 1 typed, it reads dadtransmits=1.
            netshInterfaceIPv6IPv6SetInterfaceDataItem.Switch = "dadtransmits="
            netshInterfaceIPv6IPv6SetInterfaceDataItem.Index = netshInterfaceIPv6IPv6SetInterfaceDataIndex
            netshInterfaceIPv6IPv6SetInterfaceDataItem.InputControlType = InputControlTypeEnum.TextBox
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ConcatenateTextValueToPrevText = True
            netshInterfaceIPv6IPv6SetInterfaceDataItem.SyntaxPosition = netshInterfaceIPv6IPv6SetInterfaceDataSyntaxPosition
            netshInterfaceIPv6IPv6SetInterfaceDataItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ReDim Preserve .Item(netshInterfaceIPv6IPv6SetInterfaceDataIndex)
            .Item(netshInterfaceIPv6IPv6SetInterfaceDataIndex) = netshInterfaceIPv6IPv6SetInterfaceDataItem

            ' Router discovery: index 12, position 19.
            netshInterfaceIPv6IPv6SetInterfaceDataItem = InitializeMyCommandItem()
            netshInterfaceIPv6IPv6SetInterfaceDataIndex += 1
            netshInterfaceIPv6IPv6SetInterfaceDataSyntaxPosition += 1
            netshInterfaceIPv6IPv6SetInterfaceDataItem.DisplayName = "Router Discovery"
            ' routerdiscovery= joins with one of three switches, for example routerdiscovery=dhcp.
            netshInterfaceIPv6IPv6SetInterfaceDataItem.Switch = "routerdiscovery="
            netshInterfaceIPv6IPv6SetInterfaceDataItem.Index = netshInterfaceIPv6IPv6SetInterfaceDataIndex
            netshInterfaceIPv6IPv6SetInterfaceDataItem.InputControlType = InputControlTypeEnum.ComboBox
            ' Three choices: upper bound 2 gives slots 0 to 2, and Count is 3. This is the only
            ' option in the list with a third choice, dhcp.
            ReDim netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(2)
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Count = 3
            IncrementComboIndex(True, True)
            ' Enabled and Disabled are written first, in the same order as in the two-choice
            ' options, and DHCP follows them.
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Enabled"
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "enabled"
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Disabled"
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "disabled"
            ' This third pair brings the option to six (False, True) calls, against four in the
            ' two-choice blocks. The three-slot sizing and the Count of 3 above go with it, so
            ' removing DHCP means lowering both.
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "DHCP"
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "dhcp"
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ConcatenateTextValueToPrevText = True
            netshInterfaceIPv6IPv6SetInterfaceDataItem.SyntaxPosition = netshInterfaceIPv6IPv6SetInterfaceDataSyntaxPosition
            netshInterfaceIPv6IPv6SetInterfaceDataItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ReDim Preserve .Item(netshInterfaceIPv6IPv6SetInterfaceDataIndex)
            .Item(netshInterfaceIPv6IPv6SetInterfaceDataIndex) = netshInterfaceIPv6IPv6SetInterfaceDataItem

            ' Managed address: index 13, position 20.
            netshInterfaceIPv6IPv6SetInterfaceDataItem = InitializeMyCommandItem()
            netshInterfaceIPv6IPv6SetInterfaceDataIndex += 1
            netshInterfaceIPv6IPv6SetInterfaceDataSyntaxPosition += 1
            netshInterfaceIPv6IPv6SetInterfaceDataItem.DisplayName = "Managed Address"
            ' managedaddress= joins with enabled or disabled, for example managedaddress=enabled.
            netshInterfaceIPv6IPv6SetInterfaceDataItem.Switch = "managedaddress="
            netshInterfaceIPv6IPv6SetInterfaceDataItem.Index = netshInterfaceIPv6IPv6SetInterfaceDataIndex
            netshInterfaceIPv6IPv6SetInterfaceDataItem.InputControlType = InputControlTypeEnum.ComboBox
            ReDim netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(1)
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Count = 2
            IncrementComboIndex(True, True)
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Enabled"
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "enabled"
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Disabled"
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "disabled"
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ConcatenateTextValueToPrevText = True
            netshInterfaceIPv6IPv6SetInterfaceDataItem.SyntaxPosition = netshInterfaceIPv6IPv6SetInterfaceDataSyntaxPosition
            netshInterfaceIPv6IPv6SetInterfaceDataItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ReDim Preserve .Item(netshInterfaceIPv6IPv6SetInterfaceDataIndex)
            .Item(netshInterfaceIPv6IPv6SetInterfaceDataIndex) = netshInterfaceIPv6IPv6SetInterfaceDataItem

            ' Other stateful: index 14, position 21.
            netshInterfaceIPv6IPv6SetInterfaceDataItem = InitializeMyCommandItem()
            netshInterfaceIPv6IPv6SetInterfaceDataIndex += 1
            netshInterfaceIPv6IPv6SetInterfaceDataSyntaxPosition += 1
            netshInterfaceIPv6IPv6SetInterfaceDataItem.DisplayName = "Other Stateful"
            ' otherstateful= joins the same way, for example otherstateful=disabled.
            netshInterfaceIPv6IPv6SetInterfaceDataItem.Switch = "otherstateful="
            netshInterfaceIPv6IPv6SetInterfaceDataItem.Index = netshInterfaceIPv6IPv6SetInterfaceDataIndex
            netshInterfaceIPv6IPv6SetInterfaceDataItem.InputControlType = InputControlTypeEnum.ComboBox
            ReDim netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(1)
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Count = 2
            IncrementComboIndex(True, True)
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Enabled"
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "enabled"
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Disabled"
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "disabled"
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ConcatenateTextValueToPrevText = True
            netshInterfaceIPv6IPv6SetInterfaceDataItem.SyntaxPosition = netshInterfaceIPv6IPv6SetInterfaceDataSyntaxPosition
            netshInterfaceIPv6IPv6SetInterfaceDataItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ReDim Preserve .Item(netshInterfaceIPv6IPv6SetInterfaceDataIndex)
            .Item(netshInterfaceIPv6IPv6SetInterfaceDataIndex) = netshInterfaceIPv6IPv6SetInterfaceDataItem

            ' Weak host send: index 15, position 22.
            netshInterfaceIPv6IPv6SetInterfaceDataItem = InitializeMyCommandItem()
            netshInterfaceIPv6IPv6SetInterfaceDataIndex += 1
            netshInterfaceIPv6IPv6SetInterfaceDataSyntaxPosition += 1
            netshInterfaceIPv6IPv6SetInterfaceDataItem.DisplayName = "Weak Host Send"
            ' weakhostsend= joins with enabled or disabled, for example weakhostsend=enabled.
            netshInterfaceIPv6IPv6SetInterfaceDataItem.Switch = "weakhostsend="
            netshInterfaceIPv6IPv6SetInterfaceDataItem.Index = netshInterfaceIPv6IPv6SetInterfaceDataIndex
            netshInterfaceIPv6IPv6SetInterfaceDataItem.InputControlType = InputControlTypeEnum.ComboBox
            ReDim netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(1)
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Count = 2
            IncrementComboIndex(True, True)
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Enabled"
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "enabled"
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Disabled"
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "disabled"
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ConcatenateTextValueToPrevText = True
            netshInterfaceIPv6IPv6SetInterfaceDataItem.SyntaxPosition = netshInterfaceIPv6IPv6SetInterfaceDataSyntaxPosition
            netshInterfaceIPv6IPv6SetInterfaceDataItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ReDim Preserve .Item(netshInterfaceIPv6IPv6SetInterfaceDataIndex)
            .Item(netshInterfaceIPv6IPv6SetInterfaceDataIndex) = netshInterfaceIPv6IPv6SetInterfaceDataItem

            ' Weak host receive: index 16, position 23.
            netshInterfaceIPv6IPv6SetInterfaceDataItem = InitializeMyCommandItem()
            netshInterfaceIPv6IPv6SetInterfaceDataIndex += 1
            netshInterfaceIPv6IPv6SetInterfaceDataSyntaxPosition += 1
            netshInterfaceIPv6IPv6SetInterfaceDataItem.DisplayName = "Weak Host Receive"
            ' weakhostreceive= is a separate option from weakhostsend=, with its own slot, 16, and
            ' its own Enabled and Disabled pair.
            netshInterfaceIPv6IPv6SetInterfaceDataItem.Switch = "weakhostreceive="
            netshInterfaceIPv6IPv6SetInterfaceDataItem.Index = netshInterfaceIPv6IPv6SetInterfaceDataIndex
            netshInterfaceIPv6IPv6SetInterfaceDataItem.InputControlType = InputControlTypeEnum.ComboBox
            ReDim netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(1)
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Count = 2
            IncrementComboIndex(True, True)
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Enabled"
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "enabled"
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Disabled"
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "disabled"
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ConcatenateTextValueToPrevText = True
            netshInterfaceIPv6IPv6SetInterfaceDataItem.SyntaxPosition = netshInterfaceIPv6IPv6SetInterfaceDataSyntaxPosition
            netshInterfaceIPv6IPv6SetInterfaceDataItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ReDim Preserve .Item(netshInterfaceIPv6IPv6SetInterfaceDataIndex)
            .Item(netshInterfaceIPv6IPv6SetInterfaceDataIndex) = netshInterfaceIPv6IPv6SetInterfaceDataItem

            ' Ignore default routes: index 17, position 24.
            netshInterfaceIPv6IPv6SetInterfaceDataItem = InitializeMyCommandItem()
            netshInterfaceIPv6IPv6SetInterfaceDataIndex += 1
            netshInterfaceIPv6IPv6SetInterfaceDataSyntaxPosition += 1
            netshInterfaceIPv6IPv6SetInterfaceDataItem.DisplayName = "Ignore Default Routes"
            ' ignoredefaultroutes= joins with enabled or disabled, for example
            ' ignoredefaultroutes=disabled.
            netshInterfaceIPv6IPv6SetInterfaceDataItem.Switch = "ignoredefaultroutes="
            netshInterfaceIPv6IPv6SetInterfaceDataItem.Index = netshInterfaceIPv6IPv6SetInterfaceDataIndex
            netshInterfaceIPv6IPv6SetInterfaceDataItem.InputControlType = InputControlTypeEnum.ComboBox
            ReDim netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(1)
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Count = 2
            IncrementComboIndex(True, True)
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Enabled"
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "enabled"
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Disabled"
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "disabled"
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ConcatenateTextValueToPrevText = True
            netshInterfaceIPv6IPv6SetInterfaceDataItem.SyntaxPosition = netshInterfaceIPv6IPv6SetInterfaceDataSyntaxPosition
            netshInterfaceIPv6IPv6SetInterfaceDataItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ReDim Preserve .Item(netshInterfaceIPv6IPv6SetInterfaceDataIndex)
            .Item(netshInterfaceIPv6IPv6SetInterfaceDataIndex) = netshInterfaceIPv6IPv6SetInterfaceDataItem

            ' Advertised router life time: index 18, position 25.
            netshInterfaceIPv6IPv6SetInterfaceDataItem = InitializeMyCommandItem()
            netshInterfaceIPv6IPv6SetInterfaceDataIndex += 1
            netshInterfaceIPv6IPv6SetInterfaceDataSyntaxPosition += 1
            netshInterfaceIPv6IPv6SetInterfaceDataItem.DisplayName = "advertised router life time"
            ' advertisedrouterlifetime= takes a typed value; with 1800 typed, it reads
            ' advertisedrouterlifetime=1800.
            netshInterfaceIPv6IPv6SetInterfaceDataItem.Switch = "advertisedrouterlifetime="
            netshInterfaceIPv6IPv6SetInterfaceDataItem.Index = netshInterfaceIPv6IPv6SetInterfaceDataIndex
            ' TextBox, the seventh of the eight typed options, so no choices are written here.
            netshInterfaceIPv6IPv6SetInterfaceDataItem.InputControlType = InputControlTypeEnum.TextBox
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ConcatenateTextValueToPrevText = True
            netshInterfaceIPv6IPv6SetInterfaceDataItem.SyntaxPosition = netshInterfaceIPv6IPv6SetInterfaceDataSyntaxPosition
            netshInterfaceIPv6IPv6SetInterfaceDataItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ReDim Preserve .Item(netshInterfaceIPv6IPv6SetInterfaceDataIndex)
            .Item(netshInterfaceIPv6IPv6SetInterfaceDataIndex) = netshInterfaceIPv6IPv6SetInterfaceDataItem

            ' Advertise default route: index 19, position 26.
            netshInterfaceIPv6IPv6SetInterfaceDataItem = InitializeMyCommandItem()
            netshInterfaceIPv6IPv6SetInterfaceDataIndex += 1
            netshInterfaceIPv6IPv6SetInterfaceDataSyntaxPosition += 1
            netshInterfaceIPv6IPv6SetInterfaceDataItem.DisplayName = "advertise default route"
            ' advertisedefaultroute= joins with enabled or disabled, for example
            ' advertisedefaultroute=enabled.
            netshInterfaceIPv6IPv6SetInterfaceDataItem.Switch = "advertisedefaultroute="
            netshInterfaceIPv6IPv6SetInterfaceDataItem.Index = netshInterfaceIPv6IPv6SetInterfaceDataIndex
            netshInterfaceIPv6IPv6SetInterfaceDataItem.InputControlType = InputControlTypeEnum.ComboBox
            ReDim netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(1)
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Count = 2
            IncrementComboIndex(True, True)
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Enabled"
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "enabled"
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Disabled"
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "disabled"
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ConcatenateTextValueToPrevText = True
            netshInterfaceIPv6IPv6SetInterfaceDataItem.SyntaxPosition = netshInterfaceIPv6IPv6SetInterfaceDataSyntaxPosition
            netshInterfaceIPv6IPv6SetInterfaceDataItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ReDim Preserve .Item(netshInterfaceIPv6IPv6SetInterfaceDataIndex)
            .Item(netshInterfaceIPv6IPv6SetInterfaceDataIndex) = netshInterfaceIPv6IPv6SetInterfaceDataItem

            ' Current hop limit: index 20, position 27.
            netshInterfaceIPv6IPv6SetInterfaceDataItem = InitializeMyCommandItem()
            netshInterfaceIPv6IPv6SetInterfaceDataIndex += 1
            netshInterfaceIPv6IPv6SetInterfaceDataSyntaxPosition += 1
            netshInterfaceIPv6IPv6SetInterfaceDataItem.DisplayName = "current hop limit"
            ' currenthoplimit= takes a typed value, for example currenthoplimit=64. This is the
            ' last TextBox option in the list.
            netshInterfaceIPv6IPv6SetInterfaceDataItem.Switch = "currenthoplimit="
            netshInterfaceIPv6IPv6SetInterfaceDataItem.Index = netshInterfaceIPv6IPv6SetInterfaceDataIndex
            netshInterfaceIPv6IPv6SetInterfaceDataItem.InputControlType = InputControlTypeEnum.TextBox
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ConcatenateTextValueToPrevText = True
            netshInterfaceIPv6IPv6SetInterfaceDataItem.SyntaxPosition = netshInterfaceIPv6IPv6SetInterfaceDataSyntaxPosition
            netshInterfaceIPv6IPv6SetInterfaceDataItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ReDim Preserve .Item(netshInterfaceIPv6IPv6SetInterfaceDataIndex)
            .Item(netshInterfaceIPv6IPv6SetInterfaceDataIndex) = netshInterfaceIPv6IPv6SetInterfaceDataItem


            ' Store: index 21, position 28. Index is set before the names here; the order of these
            ' property writes has no effect as long as all of them happen before the item is
            ' stored.
            netshInterfaceIPv6IPv6SetInterfaceDataItem = InitializeMyCommandItem()
            netshInterfaceIPv6IPv6SetInterfaceDataIndex += 1
            netshInterfaceIPv6IPv6SetInterfaceDataSyntaxPosition += 1
            netshInterfaceIPv6IPv6SetInterfaceDataItem.Index = netshInterfaceIPv6IPv6SetInterfaceDataIndex
            netshInterfaceIPv6IPv6SetInterfaceDataItem.DisplayName = "Store"
            ' store= joins with the choice's switch, active or persistent, never with the longer
            ' sentence shown as its label; for example store=persistent.
            netshInterfaceIPv6IPv6SetInterfaceDataItem.Switch = "store="
            netshInterfaceIPv6IPv6SetInterfaceDataItem.InputControlType = InputControlTypeEnum.ComboBox
            ReDim netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(1)
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Count = 2
            ' Store follows the standard two-slot pattern, with the True, True call and four
            ' (False, True) calls, even though its choices are not Enabled and Disabled.
            IncrementComboIndex(True, True)
            ' The display text differs from the switch that is sent. The non-persistent choice
            ' sends active and the other sends persistent.
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Setting will disappear on next boot"
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "active"
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Setting will be persistent "
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "persistent"
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ConcatenateTextValueToPrevText = True
            netshInterfaceIPv6IPv6SetInterfaceDataItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            netshInterfaceIPv6IPv6SetInterfaceDataItem.SyntaxPosition = netshInterfaceIPv6IPv6SetInterfaceDataSyntaxPosition
            ReDim Preserve .Item(netshInterfaceIPv6IPv6SetInterfaceDataIndex)
            .Item(netshInterfaceIPv6IPv6SetInterfaceDataIndex) = netshInterfaceIPv6IPv6SetInterfaceDataItem

            ' Force ARP NDWOL pattern: index 22, position 29.
            netshInterfaceIPv6IPv6SetInterfaceDataItem = InitializeMyCommandItem()
            netshInterfaceIPv6IPv6SetInterfaceDataIndex += 1
            netshInterfaceIPv6IPv6SetInterfaceDataSyntaxPosition += 1
            netshInterfaceIPv6IPv6SetInterfaceDataItem.DisplayName = "force ARP NDWOL pattern"
            ' forcearpndwolpattern= joins with enabled or disabled, for example
            ' forcearpndwolpattern=enabled.
            netshInterfaceIPv6IPv6SetInterfaceDataItem.Switch = "forcearpndwolpattern="
            netshInterfaceIPv6IPv6SetInterfaceDataItem.Index = netshInterfaceIPv6IPv6SetInterfaceDataIndex
            netshInterfaceIPv6IPv6SetInterfaceDataItem.InputControlType = InputControlTypeEnum.ComboBox
            ReDim netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(1)
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Count = 2
            IncrementComboIndex(True, True)
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Enabled"
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "enabled"
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Disabled"
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "disabled"
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ConcatenateTextValueToPrevText = True
            netshInterfaceIPv6IPv6SetInterfaceDataItem.SyntaxPosition = netshInterfaceIPv6IPv6SetInterfaceDataSyntaxPosition
            netshInterfaceIPv6IPv6SetInterfaceDataItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ReDim Preserve .Item(netshInterfaceIPv6IPv6SetInterfaceDataIndex)
            .Item(netshInterfaceIPv6IPv6SetInterfaceDataIndex) = netshInterfaceIPv6IPv6SetInterfaceDataItem

            ' Enable directed MACWOL pattern: index 23, position 30.
            netshInterfaceIPv6IPv6SetInterfaceDataItem = InitializeMyCommandItem()
            netshInterfaceIPv6IPv6SetInterfaceDataIndex += 1
            netshInterfaceIPv6IPv6SetInterfaceDataSyntaxPosition += 1
            netshInterfaceIPv6IPv6SetInterfaceDataItem.DisplayName = "enable directed MACWOL pattern"
            ' enabledirectedmacwolpattern= joins with enabled or disabled. This is the last of the
            ' twelve two-choice options built on the Enabled and Disabled pair.
            netshInterfaceIPv6IPv6SetInterfaceDataItem.Switch = "enabledirectedmacwolpattern="
            netshInterfaceIPv6IPv6SetInterfaceDataItem.Index = netshInterfaceIPv6IPv6SetInterfaceDataIndex
            netshInterfaceIPv6IPv6SetInterfaceDataItem.InputControlType = InputControlTypeEnum.ComboBox
            ReDim netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(1)
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Count = 2
            IncrementComboIndex(True, True)
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Enabled"
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "enabled"
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Disabled"
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "disabled"
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ConcatenateTextValueToPrevText = True
            netshInterfaceIPv6IPv6SetInterfaceDataItem.SyntaxPosition = netshInterfaceIPv6IPv6SetInterfaceDataSyntaxPosition
            netshInterfaceIPv6IPv6SetInterfaceDataItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ReDim Preserve .Item(netshInterfaceIPv6IPv6SetInterfaceDataIndex)
            .Item(netshInterfaceIPv6IPv6SetInterfaceDataIndex) = netshInterfaceIPv6IPv6SetInterfaceDataItem


            ' ECN capability: index 24, position 31.
            netshInterfaceIPv6IPv6SetInterfaceDataItem = InitializeMyCommandItem()
            netshInterfaceIPv6IPv6SetInterfaceDataIndex += 1
            netshInterfaceIPv6IPv6SetInterfaceDataSyntaxPosition += 1
            netshInterfaceIPv6IPv6SetInterfaceDataItem.Index = netshInterfaceIPv6IPv6SetInterfaceDataIndex
            netshInterfaceIPv6IPv6SetInterfaceDataItem.DisplayName = "ECN capability"
            ' ecncapability= joins with one of four switches, for example ecncapability=ect1.
            netshInterfaceIPv6IPv6SetInterfaceDataItem.Switch = "ecncapability="
            netshInterfaceIPv6IPv6SetInterfaceDataItem.InputControlType = InputControlTypeEnum.ComboBox
            ' Only this option sets AutoQuote.
            netshInterfaceIPv6IPv6SetInterfaceDataItem.AutoQuote = True
            ' Unlike the other combo options, this one neither ReDims ComboBoxItems nor sets its
            ' Count here. Each of its four choices goes through SetComboBoxData with a single
            ' IncrementComboIndex(False, False) call, after the same True, True call the others
            ' use.
            IncrementComboIndex(True, True)
            ' The choice order is Disabled, ECT1, ECT0, Application. The disabled choice sends
            ' ecndisabled rather than the plain disabled used by the other options.
            SetComboBoxData(netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems, "Disabled", "ecndisabled", IncrementComboIndex(False, False))
            ' Each SetComboBoxData call receives the list, a label, a switch and one
            ' IncrementComboIndex result. So a choice's label and switch share a single index
            ' value instead of coming from two separate calls.
            SetComboBoxData(netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems, "ECT1", "ect1", IncrementComboIndex(False, False))
            SetComboBoxData(netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems, "ECT0", "ect0", IncrementComboIndex(False, False))
            SetComboBoxData(netshInterfaceIPv6IPv6SetInterfaceDataItem.ComboBoxItems, "Application", "application", IncrementComboIndex(False, False))
            ' Apart from AutoQuote and the way choices are filled, the rest of this block matches
            ' the other options: concatenation on and the group 1 colour.
            netshInterfaceIPv6IPv6SetInterfaceDataItem.ConcatenateTextValueToPrevText = True
            netshInterfaceIPv6IPv6SetInterfaceDataItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            netshInterfaceIPv6IPv6SetInterfaceDataItem.SyntaxPosition = netshInterfaceIPv6IPv6SetInterfaceDataSyntaxPosition
            ' Slot 24 is the last option slot; only Help is added after it.
            ReDim Preserve .Item(netshInterfaceIPv6IPv6SetInterfaceDataIndex)
            .Item(netshInterfaceIPv6IPv6SetInterfaceDataIndex) = netshInterfaceIPv6IPv6SetInterfaceDataItem

            ' Help is built with New instead of InitializeMyCommandItem, so every field it relies
            ' on has to be set here. It sets no input type, no choices and no
            ' ConcatenateTextValueToPrevText.
            Dim netshInterfaceIPv6IPv6SetInterfaceDataHelpDataItem As New MyCommandItem
            ' Help stays last, at index 25 and position 32. A new option belongs above this block,
            ' and any entry must be stored before the Count line.
            netshInterfaceIPv6IPv6SetInterfaceDataIndex += 1
            netshInterfaceIPv6IPv6SetInterfaceDataSyntaxPosition += 1
            ' Help's Index, 25, comes from the same counter as every other item, so it also
            ' matches its slot.
            netshInterfaceIPv6IPv6SetInterfaceDataHelpDataItem.Index = netshInterfaceIPv6IPv6SetInterfaceDataIndex
            netshInterfaceIPv6IPv6SetInterfaceDataHelpDataItem.DisplayName = "Help"
            ' ? has no trailing =, unlike every option switch, and this block gives Help no
            ' choices or typed value to follow it.
            netshInterfaceIPv6IPv6SetInterfaceDataHelpDataItem.Switch = "?"
            ' Help alone is flagged IsHelpItem and ExecuteOnDBLClick, and it uses the help
            ' background colour.
            netshInterfaceIPv6IPv6SetInterfaceDataHelpDataItem.ExecuteOnDBLClick = True
            netshInterfaceIPv6IPv6SetInterfaceDataHelpDataItem.PermanentBgColor = globalHelpItemBackgroundColoR_
            netshInterfaceIPv6IPv6SetInterfaceDataHelpDataItem.IsHelpItem = True
            ' Position 32 is the highest in the list, which places Help after every option in
            ' syntax order.
            netshInterfaceIPv6IPv6SetInterfaceDataHelpDataItem.SyntaxPosition = netshInterfaceIPv6IPv6SetInterfaceDataSyntaxPosition
            ' The final grow makes 26 slots, 0 to 25, matching the Count written next.
            ReDim Preserve .Item(netshInterfaceIPv6IPv6SetInterfaceDataIndex)
            .Item(netshInterfaceIPv6IPv6SetInterfaceDataIndex) = netshInterfaceIPv6IPv6SetInterfaceDataHelpDataItem

            ' Count is set by hand from the last index, 25 + 1 = 26. An item stored after this
            ' line would sit in the array but fall outside Count.
            .Count = netshInterfaceIPv6IPv6SetInterfaceDataIndex + 1
        End With
        ' Return follows End With, after Count is written, so the caller receives all 26 items
        ' with Count 26 and the flags set at the top.
        Return netshInterfaceIPv6IPv6SetInterfaceData
    End Function
End Module
