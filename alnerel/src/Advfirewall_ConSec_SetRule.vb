''' <summary>
''' Holds one builder for the option list of the rule-change command. Entries are added strictly in
''' display order, and that order also fixes each entry's Index and SyntaxPosition.
''' </summary>
Module Advfirewall_ConSec_SetRule
    ''' <summary>
    ''' Returns 95 entries: 94 options at indices 0 to 93 and the help entry at 94. Inserting or
    ''' removing a block renumbers every later entry, because both numbers come from running
    ''' counters. The GUID and dependency strings are literals and do not shift.
    ''' </summary>
    Public Function InitializeAdvfirewallConSecSetRuleData() As MyCommandItemCollection
        ' Created inside the call, so each call returns a separate collection.
        Dim oReturn As New MyCommandItemCollection
        ' The two collection flags and the selected index below are each written once, on the
        ' collection itself, before any entry exists. None of the 95 entry blocks that follow
        ' touches them again, so adding, removing or reordering entries leaves these settings
        ' unchanged.
        oReturn.ExtractDataOfSelectedItemOnly = False
        oReturn.IsEndOfBranch = True
        ' Indices start at 0 below, so -1 refers to no entry.
        oReturn.CurrentlySelectedItemIndex = -1
        ' All 94 option blocks share this one variable, and each block points it at a fresh item
        ' before filling it. The help entry at the end does not use it; it is built in its own
        ' variable, aHelpItem, and in a different way.
        Dim aMyCommandItem As New MyCommandItem
        ' Starts one below the first index because every block raises it before use. The first
        ' option gets 0.
        Dim iMyCommandItemIndex As Integer = -1
        ' Raised together with the index in every block, so SyntaxPosition is always Index + 5.
        ' Group gets 5 and the help entry gets 99. A block that raised only one counter would
        ' break that offset for every later entry.
        Dim iSyntaxPosition As Integer = 4


        ' Every block runs in the same order: raise both counters, take a new item, set its
        ' fields, grow the array by one and store. The counters must be raised first, or the block
        ' would overwrite the previous entry's slot.
        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        ' This replaces whatever the previous block left in the variable. Without it, fields not
        ' set again here would keep the last option's values.
        aMyCommandItem = InitializeMyCommandItem()
        ' Index always equals the array slot the item is stored in at the end of the block.
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Group is index 0, position 5.
        aMyCommandItem.DisplayName = "Group"
        aMyCommandItem.Switch = "group="
        ' Refers to GUID 0006-000002, which the Name item below carries, and Name refers back to
        ' 0006-000001. If either GUID changes, the other item's policy string must change with it.
        aMyCommandItem.DependencyPolicies = "{0006-000002}^14~0"
        ' Group and Name are the only entries in this list that set a GUID.
        aMyCommandItem.GUID = "0006-000001"
        ' Lists the Name switch text, and Name lists "group=" in return. The two lists must stay
        ' mirrored.
        aMyCommandItem.ExclusiveList = "name=-"
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        ' Group and Name are the only required options before "new".
        aMyCommandItem.IsRequired = True
        ' AutoQuote is set only on Group, both Name items and Description. Address, PSK and
        ' certificate text fields leave it unset.
        aMyCommandItem.AutoQuote = True
        ' Set on every option except the "new" check box and the help entry.
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        ' Group 1 colour covers the rule selector and the values after "new" up to Interface Type.
        ' It is used again from QM PFS to the end.
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' The value stored is the counter after this block's increment, 5 here. Reading it before
        ' the increment, or typing a literal number, would break the Index + 5 pairing that all 95
        ' entries keep, and the help entry's position of 99 depends on that pairing.
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ' Grows the array to iMyCommandItemIndex + 1 elements and keeps the earlier entries. Here
        ' that gives one element.
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        ' This fills slot 0, which ReDim Preserve has just created. Index 0 and slot 0 agree, as
        ' they do in every block, because both come from the same counter.
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        ' To insert an option between two existing ones, copy a whole block from its increments
        ' down to its store. Every later Index and SyntaxPosition then moves up by one, and so
        ' does every index or position figure quoted in these comments.
        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Name is index 1, position 6. It has the same Switch text as the Name item after "new";
        ' only position tells the two apart.
        aMyCommandItem.DisplayName = "Name"
        aMyCommandItem.Switch = "name="
        ' Mirror of Group's policy: it refers to Group's GUID 0006-000001.
        aMyCommandItem.DependencyPolicies = "{0006-000001}^14~0"
        aMyCommandItem.GUID = "0006-000002"
        ' Mirror of Group's ExclusiveList.
        aMyCommandItem.ExclusiveList = "group=-"
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        aMyCommandItem.IsRequired = True
        aMyCommandItem.AutoQuote = True
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ' The array grows from one element to two. Preserve keeps Group in slot 0 while Name takes
        ' slot 1; a plain ReDim would return a fresh array, and Group would be lost.
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 2, position 7.
        aMyCommandItem.DisplayName = "Type"
        aMyCommandItem.Switch = "type="
        ' Choice lists are filled in four ways here: hand-sized with IncrementComboIndex as in
        ' this block, hand-sized with literal slot numbers, filled by SetComboBoxData calls, or
        ' assigned whole from yesNoCombO_. Only the two hand-sized forms have a ReDim and a Count
        ' in the block, so those are the only lists where a new choice needs three edits.
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' The array is sized by hand: upper bound 1 for Count 2. The bound is always Count - 1 and
        ' must match the number of DisplayName/Switch pairs below. Adding a choice means changing
        ' all three.
        ReDim aMyCommandItem.ComboBoxItems.Item(1)
        aMyCommandItem.ComboBoxItems.Count = 2
        ' Every list filled through IncrementComboIndex begins with a (True, True) call before its
        ' first entry.
        IncrementComboIndex(True, True)
        ' Each choice is a DisplayName line followed by its Switch line. Every list keeps this
        ' pair order.
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Dynamic"
        ' Hand-sized lists make two IncrementComboIndex calls for each choice, one on the
        ' DisplayName line and one on the Switch line. That is four calls after the reset for
        ' these two choices. Lists filled by SetComboBoxData make one call per choice, inside the
        ' argument list.
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "dynamic"
        ' "(default)" appears only in the label; the Switch carries the plain value "static".
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Static (default)"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "static"
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ' The array now grows to three elements, and Type takes slot 2, matching its Index and,
        ' through the +5 offset, its SyntaxPosition of 7.
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 3, position 8.
        aMyCommandItem.DisplayName = "Profile"
        ' The same "profile=" Switch appears again at index 11, after "new". Both entries have the
        ' same four choices, but each block builds its own list, so an edit to one leaves the
        ' other unchanged.
        aMyCommandItem.Switch = "profile="
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' Upper bound 3 for Count 4: four choices.
        ReDim aMyCommandItem.ComboBoxItems.Item(3)
        aMyCommandItem.ComboBoxItems.Count = 4
        IncrementComboIndex(True, True)
        ' The "(default)" marker is on whichever choice the label names, wherever that choice
        ' sits: first here and in Protocol, second in Type, last in QM PFS. The matching Switch
        ' never carries the marker.
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Any (default)"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "any"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Domain"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "domain"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Private"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "private"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Public"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "public"
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 4, position 9.
        aMyCommandItem.DisplayName = "End Point 1"
        aMyCommandItem.Switch = "endpoint1="
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' Upper bound 5 for Count 6, matching the literal slots 0 to 5 below. With literal slots,
        ' a skipped or repeated number leaves one choice empty or overwritten.
        ReDim aMyCommandItem.ComboBoxItems.Item(5)
        ' This list uses literal slot numbers and makes no IncrementComboIndex call, not even the
        ' opening (True, True) one. Its six slots therefore depend only on the literals written in
        ' this block.
        aMyCommandItem.ComboBoxItems.Count = 6
        ' The same six choices are written out again for End Point 2 and for both endpoint items
        ' after "new". Each is a separate literal list.
        aMyCommandItem.ComboBoxItems.Item(0).DisplayName = "Any"
        ' None of the six endpoint choices has a "(default)" label. Profile and Protocol do, each
        ' on its first choice.
        aMyCommandItem.ComboBoxItems.Item(0).Switch = "any"
        aMyCommandItem.ComboBoxItems.Item(1).DisplayName = "Default Gateway"
        aMyCommandItem.ComboBoxItems.Item(1).Switch = "defaultgateway"
        aMyCommandItem.ComboBoxItems.Item(2).DisplayName = "DHCP"
        aMyCommandItem.ComboBoxItems.Item(2).Switch = "dhcp"
        aMyCommandItem.ComboBoxItems.Item(3).DisplayName = "DNS"
        aMyCommandItem.ComboBoxItems.Item(3).Switch = "dns"
        aMyCommandItem.ComboBoxItems.Item(4).DisplayName = "Local Subnet"
        aMyCommandItem.ComboBoxItems.Item(4).Switch = "localsubnet"
        aMyCommandItem.ComboBoxItems.Item(5).DisplayName = "WINS"
        aMyCommandItem.ComboBoxItems.Item(5).Switch = "wins"
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        ' After this store the array holds five elements, slots 0 to 4, with End Point 1 in the
        ' last one.
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 5, position 10.
        aMyCommandItem.DisplayName = "End Point 2"
        aMyCommandItem.Switch = "endpoint2="
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' This is a second, separate literal copy of End Point 1's choices. All six slots are
        ' written out again rather than shared, so an edit to one endpoint list leaves the other
        ' three copies unchanged.
        ReDim aMyCommandItem.ComboBoxItems.Item(5)
        aMyCommandItem.ComboBoxItems.Count = 6
        aMyCommandItem.ComboBoxItems.Item(0).DisplayName = "Any"
        aMyCommandItem.ComboBoxItems.Item(0).Switch = "any"
        aMyCommandItem.ComboBoxItems.Item(1).DisplayName = "Default Gateway"
        aMyCommandItem.ComboBoxItems.Item(1).Switch = "defaultgateway"
        aMyCommandItem.ComboBoxItems.Item(2).DisplayName = "DHCP"
        aMyCommandItem.ComboBoxItems.Item(2).Switch = "dhcp"
        aMyCommandItem.ComboBoxItems.Item(3).DisplayName = "DNS"
        aMyCommandItem.ComboBoxItems.Item(3).Switch = "dns"
        aMyCommandItem.ComboBoxItems.Item(4).DisplayName = "Local Subnet"
        aMyCommandItem.ComboBoxItems.Item(4).Switch = "localsubnet"
        aMyCommandItem.ComboBoxItems.Item(5).DisplayName = "WINS"
        aMyCommandItem.ComboBoxItems.Item(5).Switch = "wins"
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 6, position 11.
        aMyCommandItem.DisplayName = "Port 1"
        aMyCommandItem.Switch = "port1="
        ' Two conditions joined by a comma. They spell the Protocol switch "protocol=" followed by
        ' the Switch values "tcp" and "udp" from the Protocol list, so renaming either side breaks
        ' the match.
        aMyCommandItem.DependencyPolicies = "protocol=tcp^14~24,protocol=udp^14~24"
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' Upper bound 0 for Count 1: "any" is the only listed choice.
        ReDim aMyCommandItem.ComboBoxItems.Item(0)
        ' With Count 1, this is one of five single-choice lists; the others are the remaining
        ' three port entries and QM Security Methods. The reset and the two calls below still run
        ' exactly as they do for longer lists.
        aMyCommandItem.ComboBoxItems.Count = 1
        IncrementComboIndex(True, True)
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Any (default)"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "any"
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 7, position 12.
        aMyCommandItem.DisplayName = "Port 2"
        aMyCommandItem.Switch = "port2="
        ' Same two protocol conditions as Port 1.
        aMyCommandItem.DependencyPolicies = "protocol=tcp^14~24,protocol=udp^14~24"
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' Port 2 builds its own one-choice list instead of reusing Port 1's, so a change to the
        ' port choices must be made in both blocks, and again at indices 21 and 22.
        ReDim aMyCommandItem.ComboBoxItems.Item(0)
        aMyCommandItem.ComboBoxItems.Count = 1
        IncrementComboIndex(True, True)
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Any (default)"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "any"
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        ' After this store the array holds eight elements, slots 0 to 7. The next block, Protocol,
        ' is the entry whose Switch both port policy strings spell out.
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 8, position 13. It comes after both port items that depend on it.
        aMyCommandItem.DisplayName = "Protocol"
        aMyCommandItem.Switch = "protocol="
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' Upper bound 4 for Count 5.
        ReDim aMyCommandItem.ComboBoxItems.Item(4)
        aMyCommandItem.ComboBoxItems.Count = 5
        IncrementComboIndex(True, True)
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Any (default)"
        ' Of the five protocol choices, only "tcp" and "udp" appear in any policy string. "any",
        ' "icmpv4" and "icmpv6" can be renamed without touching another entry, but "tcp" and "udp"
        ' cannot.
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "any"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "ICMPv4"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "icmpv4"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "ICMPv6"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "icmpv6"
        ' The "tcp" and "udp" Switch values are named in the Port 1 and Port 2 policy strings
        ' above.
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "TCP"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "tcp"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "UDP"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "udp"
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 9, position 14. Every option after this one sets an indentation of 1 or 2, which
        ' places it under "new" in the list.
        aMyCommandItem.DisplayName = "New"
        ' "new" is the only option Switch that ends in neither '=' nor ':'. The help Switch "/?"
        ' is the only other entry without either ending.
        aMyCommandItem.Switch = "new"
        ' Type 2 is the only check box here: it sets IsChecked and has no ComboBoxItems. Type 5
        ' entries always carry a choice list and type 1 entries never do.
        aMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        ' Required, read-only and checked from the start. Unlike the options around it, it sets no
        ' ConcatenateTextValueToPrevText.
        aMyCommandItem.IsRequired = True
        ' This is the only entry that sets IsReadOnly, IsChecked or IsCheckedInListview, so "new"
        ' is the single entry that starts out checked and cannot be edited.
        aMyCommandItem.IsReadOnly = True
        aMyCommandItem.IsChecked = True
        aMyCommandItem.IsCheckedInListview = True
        ' Like indices 0 to 8, it sets no ListviewDisplaynameIndentation, so it keeps whatever
        ' indentation InitializeMyCommandItem gives.
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        ' Slot 9. The array now holds ten elements, and the next store begins the indented part of
        ' the list.
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 10, position 15.
        aMyCommandItem.DisplayName = "Name"
        aMyCommandItem.Switch = "name="
        ' Unlike the Name item at index 1, this one has no ExclusiveList and no dependency, and it
        ' is not required.
        aMyCommandItem.ExclusiveToNone = True
        ' Indentation 1 is used by every entry from here to Apply Authz at index 93, except the
        ' sub-options under the six CA-name parents, which use 2.
        aMyCommandItem.ListviewDisplaynameIndentation = 1
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        aMyCommandItem.AutoQuote = True
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 11, position 16. Same four choices as the Profile item at index 3.
        aMyCommandItem.DisplayName = "Profile"
        aMyCommandItem.Switch = "profile="
        aMyCommandItem.ListviewDisplaynameIndentation = 1
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        ReDim aMyCommandItem.ComboBoxItems.Item(3)
        aMyCommandItem.ComboBoxItems.Count = 4
        IncrementComboIndex(True, True)
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Any (default)"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "any"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Domain"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "domain"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Private"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "private"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Public"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "public"
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 12, position 17.
        aMyCommandItem.DisplayName = "Description"
        aMyCommandItem.Switch = "description="
        aMyCommandItem.ListviewDisplaynameIndentation = 1
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        ' Free text, so it uses AutoQuote like the two Name items.
        aMyCommandItem.AutoQuote = True
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 13, position 18.
        aMyCommandItem.DisplayName = "Mode"
        aMyCommandItem.Switch = "mode="
        aMyCommandItem.ListviewDisplaynameIndentation = 1
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        ReDim aMyCommandItem.ComboBoxItems.Item(1)
        aMyCommandItem.ComboBoxItems.Count = 2
        ' Literal slots 0 and 1 for Count 2. Transport is listed first and marked default.
        aMyCommandItem.ComboBoxItems.Item(0).DisplayName = "Transport (default)"
        aMyCommandItem.ComboBoxItems.Item(0).Switch = "transport"
        ' Item(1) is the last slot this ReDim allows. Writing Item(2) without first raising the
        ' bound to 2 would throw IndexOutOfRangeException when this function runs.
        aMyCommandItem.ComboBoxItems.Item(1).DisplayName = "Tunnel"
        aMyCommandItem.ComboBoxItems.Item(1).Switch = "tunnel"
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        ' After this store the array holds 14 elements, slots 0 to 13.
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 14, position 19.
        aMyCommandItem.DisplayName = "End Point 1"
        ' Index 14 repeats the "endpoint1=" Switch from index 4, now with indentation 1. The two
        ' entries are told apart only by their positions, 9 and 19.
        aMyCommandItem.Switch = "endpoint1="
        aMyCommandItem.ListviewDisplaynameIndentation = 1
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' This is the third literal copy of the six endpoint choices, written slot by slot like
        ' the two copies before the "new" entry.
        ReDim aMyCommandItem.ComboBoxItems.Item(5)
        aMyCommandItem.ComboBoxItems.Count = 6
        aMyCommandItem.ComboBoxItems.Item(0).DisplayName = "Any"
        aMyCommandItem.ComboBoxItems.Item(0).Switch = "any"
        aMyCommandItem.ComboBoxItems.Item(1).DisplayName = "Default Gateway"
        aMyCommandItem.ComboBoxItems.Item(1).Switch = "defaultgateway"
        aMyCommandItem.ComboBoxItems.Item(2).DisplayName = "DHCP"
        aMyCommandItem.ComboBoxItems.Item(2).Switch = "dhcp"
        aMyCommandItem.ComboBoxItems.Item(3).DisplayName = "DNS"
        aMyCommandItem.ComboBoxItems.Item(3).Switch = "dns"
        aMyCommandItem.ComboBoxItems.Item(4).DisplayName = "Local Subnet"
        aMyCommandItem.ComboBoxItems.Item(4).Switch = "localsubnet"
        aMyCommandItem.ComboBoxItems.Item(5).DisplayName = "WINS"
        aMyCommandItem.ComboBoxItems.Item(5).Switch = "wins"
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 15, position 20.
        aMyCommandItem.DisplayName = "End Point 2"
        ' This is the fourth and last copy of the endpoint choices. Each block writes its own
        ' slots 0 to 5, so keeping all four copies identical must be done by hand.
        aMyCommandItem.Switch = "endpoint2="
        aMyCommandItem.ListviewDisplaynameIndentation = 1
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        ReDim aMyCommandItem.ComboBoxItems.Item(5)
        aMyCommandItem.ComboBoxItems.Count = 6
        aMyCommandItem.ComboBoxItems.Item(0).DisplayName = "Any"
        aMyCommandItem.ComboBoxItems.Item(0).Switch = "any"
        aMyCommandItem.ComboBoxItems.Item(1).DisplayName = "Default Gateway"
        aMyCommandItem.ComboBoxItems.Item(1).Switch = "defaultgateway"
        aMyCommandItem.ComboBoxItems.Item(2).DisplayName = "DHCP"
        aMyCommandItem.ComboBoxItems.Item(2).Switch = "dhcp"
        aMyCommandItem.ComboBoxItems.Item(3).DisplayName = "DNS"
        aMyCommandItem.ComboBoxItems.Item(3).Switch = "dns"
        aMyCommandItem.ComboBoxItems.Item(4).DisplayName = "Local Subnet"
        aMyCommandItem.ComboBoxItems.Item(4).Switch = "localsubnet"
        aMyCommandItem.ComboBoxItems.Item(5).DisplayName = "WINS"
        aMyCommandItem.ComboBoxItems.Item(5).Switch = "wins"
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 16, position 21.
        aMyCommandItem.DisplayName = "Action"
        aMyCommandItem.Switch = "action="
        aMyCommandItem.ListviewDisplaynameIndentation = 1
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' Upper bound 4 for Count 5, with literal slots 0 to 4.
        ReDim aMyCommandItem.ComboBoxItems.Item(4)
        ' The list has five actions, none labelled "(default)". Because the slots are literals,
        ' adding an action means raising the ReDim bound to 5, setting Count to 6, and writing
        ' both fields of Item(5).
        aMyCommandItem.ComboBoxItems.Count = 5
        aMyCommandItem.ComboBoxItems.Item(0).DisplayName = "No Authentication"
        aMyCommandItem.ComboBoxItems.Item(0).Switch = "noauthentication"
        aMyCommandItem.ComboBoxItems.Item(1).DisplayName = "Request in - Request out"
        aMyCommandItem.ComboBoxItems.Item(1).Switch = "requestinrequestout"
        aMyCommandItem.ComboBoxItems.Item(2).DisplayName = "Require in - Request out"
        aMyCommandItem.ComboBoxItems.Item(2).Switch = "requireinrequestout"
        aMyCommandItem.ComboBoxItems.Item(3).DisplayName = "Require in - Require out"
        aMyCommandItem.ComboBoxItems.Item(3).Switch = "requireinrequireout"
        aMyCommandItem.ComboBoxItems.Item(4).DisplayName = "Require in - Clear out"
        aMyCommandItem.ComboBoxItems.Item(4).Switch = "requireinclearout"
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 17, position 22.
        aMyCommandItem.DisplayName = "Enable"
        aMyCommandItem.Switch = "enable="
        aMyCommandItem.ListviewDisplaynameIndentation = 1
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' Takes yesNoCombO_ as its whole list, so no ReDim or Count is set here. The three
        ' health-cert items do the same.
        aMyCommandItem.ComboBoxItems = yesNoCombO_
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 18, position 23. Same choices as Type at index 2, with static marked default.
        aMyCommandItem.DisplayName = "Type"
        aMyCommandItem.Switch = "type="
        aMyCommandItem.ListviewDisplaynameIndentation = 1
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' This list is rebuilt from scratch rather than copied from index 2, so an edit to one
        ' "type=" list leaves the other unchanged.
        ReDim aMyCommandItem.ComboBoxItems.Item(1)
        aMyCommandItem.ComboBoxItems.Count = 2
        IncrementComboIndex(True, True)
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Dynamic"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "dynamic"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Static (default)"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "static"
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 19, position 24.
        aMyCommandItem.DisplayName = "Local Tunnel Endpoint IP Address"
        ' Indices 19 and 20 are the only entries that name a tunnel endpoint, and neither sets
        ' DependencyPolicies.
        aMyCommandItem.Switch = "localtunnelendpoint="
        aMyCommandItem.ListviewDisplaynameIndentation = 1
        ' Plain text box without AutoQuote, like the remote endpoint below.
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 20, position 25.
        aMyCommandItem.DisplayName = "Remote Tunnel Endpoint IP Address"
        aMyCommandItem.Switch = "remotetunnelendpoint="
        aMyCommandItem.ListviewDisplaynameIndentation = 1
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 21, position 26.
        aMyCommandItem.DisplayName = "Port 1"
        ' Unlike Port 1 at index 6, this entry sets no DependencyPolicies. The "protocol="
        ' conditions appear only on indices 6 and 7.
        aMyCommandItem.Switch = "port1="
        aMyCommandItem.ListviewDisplaynameIndentation = 1
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        ReDim aMyCommandItem.ComboBoxItems.Item(0)
        aMyCommandItem.ComboBoxItems.Count = 1
        IncrementComboIndex(True, True)
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Any (default)"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "any"
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 22, position 27.
        aMyCommandItem.DisplayName = "Port 2"
        ' Like index 21, this entry sets no DependencyPolicies. The Protocol entry at index 23
        ' still follows the two ports, just as index 8 follows indices 6 and 7.
        aMyCommandItem.Switch = "port2="
        aMyCommandItem.ListviewDisplaynameIndentation = 1
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        ReDim aMyCommandItem.ComboBoxItems.Item(0)
        aMyCommandItem.ComboBoxItems.Count = 1
        IncrementComboIndex(True, True)
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Any (default)"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "any"
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 23, position 28.
        aMyCommandItem.DisplayName = "Protocol"
        aMyCommandItem.Switch = "protocol="
        aMyCommandItem.ListviewDisplaynameIndentation = 1
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' Index 23 repeats index 8's five choices in the same order, built with the same pattern
        ' of two calls per choice.
        ReDim aMyCommandItem.ComboBoxItems.Item(4)
        aMyCommandItem.ComboBoxItems.Count = 5
        IncrementComboIndex(True, True)
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Any (default)"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "any"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "ICMPv4"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "icmpv4"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "ICMPv6"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "icmpv6"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "TCP"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "tcp"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "UDP"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "udp"
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 24, position 29.
        aMyCommandItem.DisplayName = "Interface Type"
        aMyCommandItem.Switch = "interfacetype="
        aMyCommandItem.ListviewDisplaynameIndentation = 1
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' Upper bound 3 for Count 4.
        ReDim aMyCommandItem.ComboBoxItems.Item(3)
        ' Count 4 covers Any, RAS, LAN and Wireless. The bound of 3 and the eight calls after the
        ' reset both follow from that count.
        aMyCommandItem.ComboBoxItems.Count = 4
        IncrementComboIndex(True, True)
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Any (default)"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "any"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "RAS"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "ras"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "LAN"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "lan"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Wireless"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "wireless"
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        ' After this store the array holds 25 elements, slots 0 to 24. These are all the entries
        ' before the authentication sections.
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        'Authentication 1 conditional sections
        iMyCommandItemIndex += 1
        ' The counters run on across section headings: this block takes the index from 24 to 25
        ' and the position from 29 to 30. Nothing resets them at a section start.
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 25, position 30. Starts the first authentication section, which runs to index 60.
        aMyCommandItem.DisplayName = "Authentication 1"
        ' Every Switch from here to index 60 that ends in '=' starts with "auth1". The sub-options
        ' in between end in ':' and have no prefix, so only their policy strings tie them to this
        ' section.
        aMyCommandItem.Switch = "auth1="
        aMyCommandItem.ListviewDisplaynameIndentation = 1
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' Upper bound 6 for Count 7: seven methods.
        ReDim aMyCommandItem.ComboBoxItems.Item(6)
        aMyCommandItem.ComboBoxItems.Count = 7
        IncrementComboIndex(True, True)
        ' No method in this list has a "(default)" label. Seven choices mean fourteen
        ' IncrementComboIndex calls after the reset, matching upper bound 6.
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Anonymous"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "anonymous"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Computer Cert"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "computercert"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Computer Kerberos"
        ' Most Switch values here are the label in lower case with spaces removed, but "Computer
        ' Kerberos" becomes "computerkerb". A Switch therefore cannot always be derived from its
        ' label and must be edited separately.
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "computerkerb"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Computer Cert ECDSAP 256"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "computercertecdsap256"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Computer Cert ECDSAP 384"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "computercertecdsap384"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Computer NTLM"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "computerntlm"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Computer PSK"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "computerpsk"
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        ' Group 2 colour starts here and covers every entry up to the ECDSAP384 health-cert item
        ' at index 60.
        aMyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 26, position 31. Plain text without AutoQuote.
        aMyCommandItem.DisplayName = "Authentication 1 PSK"
        ' Only the first section has a PSK entry. The second section's method list has no PSK
        ' choice, and the list holds no "auth2psk=" entry.
        aMyCommandItem.Switch = "auth1psk="
        aMyCommandItem.ListviewDisplaynameIndentation = 1
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 27, position 32.
        aMyCommandItem.DisplayName = "Authentication 1 kerb proxy fully-qualified DNS name"
        ' Both sections have a kerb proxy entry: this one at index 27, and "auth2kerbproxyfqdn="
        ' at index 62, the second entry of the second section.
        aMyCommandItem.Switch = "auth1kerbproxyfqdn="
        aMyCommandItem.ListviewDisplaynameIndentation = 1
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 28, position 33. Parent of the nine indented entries at indices 29 to 37. Each of
        ' them names "auth1ca=" in its policy string.
        aMyCommandItem.DisplayName = "Authentication 1 CA name"
        aMyCommandItem.Switch = "auth1ca="
        aMyCommandItem.ListviewDisplaynameIndentation = 1
        ' The CA-name parent takes free text. The nine entries below it are separate entries with
        ' their own controls, not choices inside this one.
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 29, position 34.
        aMyCommandItem.DisplayName = "certificate mapping"
        ' Sub-option switches end in ':' rather than '='. The same nine switch texts recur under
        ' every CA-name entry, so only the policy string and position show which parent an entry
        ' belongs to.
        aMyCommandItem.Switch = "certmapping:"
        ' Must spell the parent's Switch "auth1ca=" exactly, including the '='.
        aMyCommandItem.DependencyPolicies = "auth1ca=^1~2"
        ' Level 2 nests it under the CA-name entry at level 1.
        aMyCommandItem.ListviewDisplaynameIndentation = 2
        ' Certificate mapping appears again at indices 40, 51, 64, 73 and 82, each time with the
        ' same Yes/No pair. Every copy is written out in full, so a change must be made six times.
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' Lists built with SetComboBoxData set no ReDim or Count here. They pass False as the
        ' second IncrementComboIndex argument where the hand-sized lists pass True.
        IncrementComboIndex(True, True)
        ' The IncrementComboIndex call is an argument, so it runs before SetComboBoxData is
        ' entered, and its result arrives as the last parameter. That gives one call per choice,
        ' two in this list.
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "Yes", "yes", IncrementComboIndex(False, False))
        ' Arguments and statements run in source order, so "Yes" receives the first counter result
        ' after the reset and "No" receives the second.
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "No", "no", IncrementComboIndex(False, False))
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        ' Slot 29. The array now holds 30 elements, and the nine-entry "auth1ca=" sub-list has
        ' begun.
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 30, position 35.
        aMyCommandItem.DisplayName = "exclude CA name"
        ' "excludecaname:" appears only here and at indices 41 and 52, under the three section-1
        ' CA parents. None of the three section-2 parents has it, which is why the section-2
        ' sub-lists hold eight entries instead of nine.
        aMyCommandItem.Switch = "excludecaname:"
        aMyCommandItem.DependencyPolicies = "auth1ca=^1~2"
        aMyCommandItem.ListviewDisplaynameIndentation = 2
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        IncrementComboIndex(True, True)
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "Yes", "yes", IncrementComboIndex(False, False))
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "No", "no", IncrementComboIndex(False, False))
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 31, position 36.
        aMyCommandItem.DisplayName = "CA type"
        ' CA type appears again at indices 42, 53, 65, 74 and 83. Each copy offers Root and
        ' Intermediate, in that order.
        aMyCommandItem.Switch = "catype:"
        aMyCommandItem.DependencyPolicies = "auth1ca=^1~2"
        aMyCommandItem.ListviewDisplaynameIndentation = 2
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        IncrementComboIndex(True, True)
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "Root", "root", IncrementComboIndex(False, False))
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "Intermediate", "intermediate", IncrementComboIndex(False, False))
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 32, position 37. Text box, so no choice list.
        aMyCommandItem.DisplayName = "certificate hash"
        ' Certificate hash appears again at indices 43, 54, 66, 75 and 84. Hash, EKU and name are
        ' the three text-box sub-options in every CA sub-list; the others are choice lists filled
        ' by SetComboBoxData.
        aMyCommandItem.Switch = "certhash:"
        aMyCommandItem.DependencyPolicies = "auth1ca=^1~2"
        aMyCommandItem.ListviewDisplaynameIndentation = 2
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 33, position 38.
        aMyCommandItem.DisplayName = "follow renewal"
        ' Follow renewal appears again at indices 44, 55, 67, 76 and 85. It builds its own Yes/No
        ' pair with SetComboBoxData; no sub-option takes yesNoCombO_, which only Enable and the
        ' three health-cert entries use.
        aMyCommandItem.Switch = "followrenewal:"
        aMyCommandItem.DependencyPolicies = "auth1ca=^1~2"
        aMyCommandItem.ListviewDisplaynameIndentation = 2
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        IncrementComboIndex(True, True)
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "Yes", "yes", IncrementComboIndex(False, False))
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "No", "no", IncrementComboIndex(False, False))
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 34, position 39.
        aMyCommandItem.DisplayName = "certificate EKU"
        ' Certificate EKU appears again at indices 45, 56, 68, 77 and 86, always as a text box.
        aMyCommandItem.Switch = "certeku:"
        aMyCommandItem.DependencyPolicies = "auth1ca=^1~2"
        aMyCommandItem.ListviewDisplaynameIndentation = 2
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 35, position 40.
        aMyCommandItem.DisplayName = "certificate name"
        ' Certificate name appears again at indices 46, 57, 69, 78 and 87, always as a text box.
        aMyCommandItem.Switch = "certname:"
        aMyCommandItem.DependencyPolicies = "auth1ca=^1~2"
        aMyCommandItem.ListviewDisplaynameIndentation = 2
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 36, position 41. Six name types, in the same order under every CA-name parent.
        aMyCommandItem.DisplayName = "certificate name type"
        ' Certificate name type appears again at indices 47, 58, 70, 79 and 88, each with the same
        ' six name types.
        aMyCommandItem.Switch = "certnametype:"
        aMyCommandItem.DependencyPolicies = "auth1ca=^1~2"
        aMyCommandItem.ListviewDisplaynameIndentation = 2
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        IncrementComboIndex(True, True)
        ' The labels keep their mixed case, while every Switch is in lower case. The six pairs are
        ' written out again, in the same order, in each sub-list.
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "SubjectAltDNS", "subjectaltdns", IncrementComboIndex(False, False))
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "SubjectAltEmail", "subjectaltemail", IncrementComboIndex(False, False))
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "SubjectCN", "subjectcn", IncrementComboIndex(False, False))
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "SubjectOU", "subjectou", IncrementComboIndex(False, False))
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "SubjectO", "subjecto", IncrementComboIndex(False, False))
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "SubjectDC", "subjectdc", IncrementComboIndex(False, False))
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 37, position 42. This is the last entry of the "auth1ca=" sub-list.
        aMyCommandItem.DisplayName = "certificate criteria type"
        ' Certificate criteria type appears again at indices 48, 59, 71, 80 and 89. It is the last
        ' child in every sub-list.
        aMyCommandItem.Switch = "certcriteriatype:"
        aMyCommandItem.DependencyPolicies = "auth1ca=^1~2"
        aMyCommandItem.ListviewDisplaynameIndentation = 2
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        IncrementComboIndex(True, True)
        ' There are three criteria, none labelled "(default)", filled by three counter calls after
        ' the reset.
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "Selection", "selection", IncrementComboIndex(False, False))
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "Validation", "validation", IncrementComboIndex(False, False))
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "Both", "both", IncrementComboIndex(False, False))
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        ' Slot 37 ends the first sub-list. The array now holds 38 elements.
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 38, position 43. It is back at level 1 with no dependency, which closes the
        ' sub-list above.
        aMyCommandItem.DisplayName = "Authentication 1 Health Cert"
        ' Health-cert entries occur only in section 1, one after each CA-name sub-list: indices
        ' 38, 49 and 60. Section 2 has none.
        aMyCommandItem.Switch = "auth1healthcert="
        aMyCommandItem.ListviewDisplaynameIndentation = 1
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        aMyCommandItem.ComboBoxItems = yesNoCombO_
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        'Authentication 1 ECDSAP 256 conditional sections
        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 39, position 44. Parent of indices 40 to 48.
        aMyCommandItem.DisplayName = "Authentication 1 ECDSAP 256 CA name"
        ' Each CA-name parent is followed directly by all of its children, and each child's policy
        ' string names that parent. This parent-then-children order holds for all six parents.
        aMyCommandItem.Switch = "auth1ecdsap256ca="
        aMyCommandItem.ListviewDisplaynameIndentation = 1
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 40, position 45: the first of nine children of "auth1ecdsap256ca=", and the
        ' counterpart of index 29.
        aMyCommandItem.DisplayName = "certificate mapping"
        aMyCommandItem.Switch = "certmapping:"
        ' Same nine sub-options as under "auth1ca=", now keyed to "auth1ecdsap256ca=".
        aMyCommandItem.DependencyPolicies = "auth1ecdsap256ca=^1~2"
        aMyCommandItem.ListviewDisplaynameIndentation = 2
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        IncrementComboIndex(True, True)
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "Yes", "yes", IncrementComboIndex(False, False))
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "No", "no", IncrementComboIndex(False, False))
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 41, position 46. This sub-list keeps its exclude CA name entry, so it has all nine
        ' children, like the "auth1ca=" list.
        aMyCommandItem.DisplayName = "exclude CA name"
        aMyCommandItem.Switch = "excludecaname:"
        aMyCommandItem.DependencyPolicies = "auth1ecdsap256ca=^1~2"
        aMyCommandItem.ListviewDisplaynameIndentation = 2
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        IncrementComboIndex(True, True)
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "Yes", "yes", IncrementComboIndex(False, False))
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "No", "no", IncrementComboIndex(False, False))
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 42, position 47. It is the counterpart of index 31, with the same Root and
        ' Intermediate choices.
        aMyCommandItem.DisplayName = "CA type"
        aMyCommandItem.Switch = "catype:"
        aMyCommandItem.DependencyPolicies = "auth1ecdsap256ca=^1~2"
        aMyCommandItem.ListviewDisplaynameIndentation = 2
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        IncrementComboIndex(True, True)
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "Root", "root", IncrementComboIndex(False, False))
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "Intermediate", "intermediate", IncrementComboIndex(False, False))
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 43, position 48. It is a text box, like the hash entry at index 32.
        aMyCommandItem.DisplayName = "certificate hash"
        aMyCommandItem.Switch = "certhash:"
        aMyCommandItem.DependencyPolicies = "auth1ecdsap256ca=^1~2"
        aMyCommandItem.ListviewDisplaynameIndentation = 2
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 44, position 49. It is the counterpart of index 33.
        aMyCommandItem.DisplayName = "follow renewal"
        aMyCommandItem.Switch = "followrenewal:"
        aMyCommandItem.DependencyPolicies = "auth1ecdsap256ca=^1~2"
        aMyCommandItem.ListviewDisplaynameIndentation = 2
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        IncrementComboIndex(True, True)
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "Yes", "yes", IncrementComboIndex(False, False))
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "No", "no", IncrementComboIndex(False, False))
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 45, position 50. It is the counterpart of index 34.
        aMyCommandItem.DisplayName = "certificate EKU"
        aMyCommandItem.Switch = "certeku:"
        aMyCommandItem.DependencyPolicies = "auth1ecdsap256ca=^1~2"
        aMyCommandItem.ListviewDisplaynameIndentation = 2
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 46, position 51. It is the counterpart of index 35.
        aMyCommandItem.DisplayName = "certificate name"
        aMyCommandItem.Switch = "certname:"
        aMyCommandItem.DependencyPolicies = "auth1ecdsap256ca=^1~2"
        aMyCommandItem.ListviewDisplaynameIndentation = 2
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 47, position 52. It has the same six name types as index 36.
        aMyCommandItem.DisplayName = "certificate name type"
        aMyCommandItem.Switch = "certnametype:"
        aMyCommandItem.DependencyPolicies = "auth1ecdsap256ca=^1~2"
        aMyCommandItem.ListviewDisplaynameIndentation = 2
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        IncrementComboIndex(True, True)
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "SubjectAltDNS", "subjectaltdns", IncrementComboIndex(False, False))
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "SubjectAltEmail", "subjectaltemail", IncrementComboIndex(False, False))
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "SubjectCN", "subjectcn", IncrementComboIndex(False, False))
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "SubjectOU", "subjectou", IncrementComboIndex(False, False))
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "SubjectO", "subjecto", IncrementComboIndex(False, False))
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "SubjectDC", "subjectdc", IncrementComboIndex(False, False))
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 48, position 53: the last child of "auth1ecdsap256ca=".
        aMyCommandItem.DisplayName = "certificate criteria type"
        aMyCommandItem.Switch = "certcriteriatype:"
        aMyCommandItem.DependencyPolicies = "auth1ecdsap256ca=^1~2"
        aMyCommandItem.ListviewDisplaynameIndentation = 2
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        IncrementComboIndex(True, True)
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "Selection", "selection", IncrementComboIndex(False, False))
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "Validation", "validation", IncrementComboIndex(False, False))
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "Both", "both", IncrementComboIndex(False, False))
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 49, position 54.
        aMyCommandItem.DisplayName = "Authentication 1 ECDSAP256 Health Cert"
        aMyCommandItem.Switch = "auth1ecdsap256healthcert="
        ' Back at indentation 1 with no policy string. Index 49 closes the ECDSAP 256 sub-list the
        ' same way index 38 closes the "auth1ca=" one.
        aMyCommandItem.ListviewDisplaynameIndentation = 1
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        aMyCommandItem.ComboBoxItems = yesNoCombO_
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ' After this store the array holds 50 elements, slots 0 to 49.
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        'Authentication 1 ECDSAP 384 conditional sections
        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 50, position 55. Parent of indices 51 to 59.
        aMyCommandItem.DisplayName = "Authentication 1 ECDSAP 384 CA name"
        aMyCommandItem.Switch = "auth1ecdsap384ca="
        aMyCommandItem.ListviewDisplaynameIndentation = 1
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 51, position 56: the first of nine children of "auth1ecdsap384ca=".
        aMyCommandItem.DisplayName = "certificate mapping"
        aMyCommandItem.Switch = "certmapping:"
        ' Keyed to "auth1ecdsap384ca=".
        aMyCommandItem.DependencyPolicies = "auth1ecdsap384ca=^1~2"
        aMyCommandItem.ListviewDisplaynameIndentation = 2
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        IncrementComboIndex(True, True)
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "Yes", "yes", IncrementComboIndex(False, False))
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "No", "no", IncrementComboIndex(False, False))
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 52, position 57. This is the last "excludecaname:" entry in the list.
        aMyCommandItem.DisplayName = "exclude CA name"
        aMyCommandItem.Switch = "excludecaname:"
        aMyCommandItem.DependencyPolicies = "auth1ecdsap384ca=^1~2"
        aMyCommandItem.ListviewDisplaynameIndentation = 2
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        IncrementComboIndex(True, True)
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "Yes", "yes", IncrementComboIndex(False, False))
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "No", "no", IncrementComboIndex(False, False))
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 53, position 58. It is the counterpart of index 31.
        aMyCommandItem.DisplayName = "CA type"
        aMyCommandItem.Switch = "catype:"
        aMyCommandItem.DependencyPolicies = "auth1ecdsap384ca=^1~2"
        aMyCommandItem.ListviewDisplaynameIndentation = 2
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        IncrementComboIndex(True, True)
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "Root", "root", IncrementComboIndex(False, False))
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "Intermediate", "intermediate", IncrementComboIndex(False, False))
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 54, position 59. It is the counterpart of index 32.
        aMyCommandItem.DisplayName = "certificate hash"
        aMyCommandItem.Switch = "certhash:"
        aMyCommandItem.DependencyPolicies = "auth1ecdsap384ca=^1~2"
        aMyCommandItem.ListviewDisplaynameIndentation = 2
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 55, position 60. It is the counterpart of index 33.
        aMyCommandItem.DisplayName = "follow renewal"
        aMyCommandItem.Switch = "followrenewal:"
        aMyCommandItem.DependencyPolicies = "auth1ecdsap384ca=^1~2"
        aMyCommandItem.ListviewDisplaynameIndentation = 2
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        IncrementComboIndex(True, True)
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "Yes", "yes", IncrementComboIndex(False, False))
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "No", "no", IncrementComboIndex(False, False))
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 56, position 61. It is the counterpart of index 34.
        aMyCommandItem.DisplayName = "certificate EKU"
        aMyCommandItem.Switch = "certeku:"
        aMyCommandItem.DependencyPolicies = "auth1ecdsap384ca=^1~2"
        aMyCommandItem.ListviewDisplaynameIndentation = 2
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 57, position 62. It is the counterpart of index 35.
        aMyCommandItem.DisplayName = "certificate name"
        aMyCommandItem.Switch = "certname:"
        aMyCommandItem.DependencyPolicies = "auth1ecdsap384ca=^1~2"
        aMyCommandItem.ListviewDisplaynameIndentation = 2
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 58, position 63. It is the counterpart of index 36.
        aMyCommandItem.DisplayName = "certificate name type"
        aMyCommandItem.Switch = "certnametype:"
        aMyCommandItem.DependencyPolicies = "auth1ecdsap384ca=^1~2"
        aMyCommandItem.ListviewDisplaynameIndentation = 2
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        IncrementComboIndex(True, True)
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "SubjectAltDNS", "subjectaltdns", IncrementComboIndex(False, False))
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "SubjectAltEmail", "subjectaltemail", IncrementComboIndex(False, False))
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "SubjectCN", "subjectcn", IncrementComboIndex(False, False))
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "SubjectOU", "subjectou", IncrementComboIndex(False, False))
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "SubjectO", "subjecto", IncrementComboIndex(False, False))
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "SubjectDC", "subjectdc", IncrementComboIndex(False, False))
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 59, position 64: the last child of "auth1ecdsap384ca=".
        aMyCommandItem.DisplayName = "certificate criteria type"
        aMyCommandItem.Switch = "certcriteriatype:"
        aMyCommandItem.DependencyPolicies = "auth1ecdsap384ca=^1~2"
        aMyCommandItem.ListviewDisplaynameIndentation = 2
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        IncrementComboIndex(True, True)
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "Selection", "selection", IncrementComboIndex(False, False))
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "Validation", "validation", IncrementComboIndex(False, False))
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "Both", "both", IncrementComboIndex(False, False))
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 60, position 65. This is the last entry in group 2 colour.
        aMyCommandItem.DisplayName = "Authentication 1 ECDSAP384 Health Cert"
        aMyCommandItem.Switch = "auth1ecdsap384healthcert="
        ' Indentation 1 and no policy string again, closing the ECDSAP 384 sub-list.
        aMyCommandItem.ListviewDisplaynameIndentation = 1
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        aMyCommandItem.ComboBoxItems = yesNoCombO_
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        ' After this store the array holds 61 elements, which includes the whole of section 1.
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        'Authentication 2 conditional sections

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 61, position 66. Starts the second authentication section, indices 61 to 89.
        aMyCommandItem.DisplayName = "Authentication 2"
        ' Every Switch ending in '=' from here to index 89 begins with "auth2". The sub-options
        ' share their ':' switch texts with section 1, so a text search for a sub-option Switch
        ' finds entries in both sections.
        aMyCommandItem.Switch = "auth2="
        aMyCommandItem.ListviewDisplaynameIndentation = 1
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' Upper bound 8 for Count 9: nine methods.
        ReDim aMyCommandItem.ComboBoxItems.Item(8)
        aMyCommandItem.ComboBoxItems.Count = 9
        IncrementComboIndex(True, True)
        ' Four choices appear in both method lists: Anonymous, Computer Cert, and the two Computer
        ' Cert ECDSAP entries. The other five here are user methods that section 1 does not list.
        ' Nine choices mean 18 counter calls after the reset.
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Anonymous"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "anonymous"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Computer Cert"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "computercert"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "User Cert"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "usercert"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "User kerberos"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "userkerb"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Computer Cert ECDSAP 256"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "computercertecdsap256"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Computer Cert ECDSAP 384"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "computercertecdsap384"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "User Cert ECDSAP 256"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "usercertecdsap256"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "User Cert ECDSAP 384"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "usercertecdsap384"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "User NTLM"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "userntlm"
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        ' Group 4 colour covers this section through index 89.
        aMyCommandItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 62, position 67.
        aMyCommandItem.DisplayName = "Authentication 2 kerb proxy fully-qualified DNS name"
        ' Index 62 is the section-2 counterpart of index 27. It comes directly after the method
        ' list because section 2 has no PSK entry.
        aMyCommandItem.Switch = "auth2kerbproxyfqdn="
        aMyCommandItem.ListviewDisplaynameIndentation = 1
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 63, position 68. Parent of eight indented entries at indices 64 to 71, each naming
        ' "auth2ca=".
        aMyCommandItem.DisplayName = "Authentication 2 CA name"
        aMyCommandItem.Switch = "auth2ca="
        aMyCommandItem.ListviewDisplaynameIndentation = 1
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 64, position 69. Section-2 sub-lists go from certificate mapping straight to CA
        ' type, so each holds eight children. With no health-cert entry after them, the next
        ' parent comes nine slots later: 63, then 72, then 81.
        aMyCommandItem.DisplayName = "certificate mapping"
        aMyCommandItem.Switch = "certmapping:"
        ' Keyed to "auth2ca=".
        aMyCommandItem.DependencyPolicies = "auth2ca=^1~2"
        aMyCommandItem.ListviewDisplaynameIndentation = 2
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        IncrementComboIndex(True, True)
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "Yes", "yes", IncrementComboIndex(False, False))
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "No", "no", IncrementComboIndex(False, False))
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 65, position 70. This CA type follows certificate mapping directly.
        aMyCommandItem.DisplayName = "CA type"
        aMyCommandItem.Switch = "catype:"
        aMyCommandItem.DependencyPolicies = "auth2ca=^1~2"
        aMyCommandItem.ListviewDisplaynameIndentation = 2
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        IncrementComboIndex(True, True)
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "Root", "root", IncrementComboIndex(False, False))
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "Intermediate", "intermediate", IncrementComboIndex(False, False))
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 66, position 71. It is the counterpart of index 32.
        aMyCommandItem.DisplayName = "certificate hash"
        aMyCommandItem.Switch = "certhash:"
        aMyCommandItem.DependencyPolicies = "auth2ca=^1~2"
        aMyCommandItem.ListviewDisplaynameIndentation = 2
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 67, position 72. It is the counterpart of index 33.
        aMyCommandItem.DisplayName = "follow renewal"
        aMyCommandItem.Switch = "followrenewal:"
        aMyCommandItem.DependencyPolicies = "auth2ca=^1~2"
        aMyCommandItem.ListviewDisplaynameIndentation = 2
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        IncrementComboIndex(True, True)
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "Yes", "yes", IncrementComboIndex(False, False))
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "No", "no", IncrementComboIndex(False, False))
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 68, position 73. It is the counterpart of index 34.
        aMyCommandItem.DisplayName = "certificate EKU"
        aMyCommandItem.Switch = "certeku:"
        aMyCommandItem.DependencyPolicies = "auth2ca=^1~2"
        aMyCommandItem.ListviewDisplaynameIndentation = 2
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 69, position 74. It is the counterpart of index 35.
        aMyCommandItem.DisplayName = "certificate name"
        aMyCommandItem.Switch = "certname:"
        aMyCommandItem.DependencyPolicies = "auth2ca=^1~2"
        aMyCommandItem.ListviewDisplaynameIndentation = 2
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 70, position 75. It is the counterpart of index 36.
        aMyCommandItem.DisplayName = "certificate name type"
        aMyCommandItem.Switch = "certnametype:"
        aMyCommandItem.DependencyPolicies = "auth2ca=^1~2"
        aMyCommandItem.ListviewDisplaynameIndentation = 2
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        IncrementComboIndex(True, True)
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "SubjectAltDNS", "subjectaltdns", IncrementComboIndex(False, False))
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "SubjectAltEmail", "subjectaltemail", IncrementComboIndex(False, False))
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "SubjectCN", "subjectcn", IncrementComboIndex(False, False))
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "SubjectOU", "subjectou", IncrementComboIndex(False, False))
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "SubjectO", "subjecto", IncrementComboIndex(False, False))
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "SubjectDC", "subjectdc", IncrementComboIndex(False, False))
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 71, position 76: the last child of "auth2ca=".
        aMyCommandItem.DisplayName = "certificate criteria type"
        aMyCommandItem.Switch = "certcriteriatype:"
        aMyCommandItem.DependencyPolicies = "auth2ca=^1~2"
        aMyCommandItem.ListviewDisplaynameIndentation = 2
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        IncrementComboIndex(True, True)
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "Selection", "selection", IncrementComboIndex(False, False))
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "Validation", "validation", IncrementComboIndex(False, False))
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "Both", "both", IncrementComboIndex(False, False))
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        'Authentication 2 ECDSAP 256 conditional sections
        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 72, position 77. Parent of indices 73 to 80.
        aMyCommandItem.DisplayName = "Authentication 2 ECDSAP 256 CA name"
        ' This parent comes straight after the last "auth2ca=" child, with no health-cert entry in
        ' between as section 1 has.
        aMyCommandItem.Switch = "auth2ecdsap256ca="
        aMyCommandItem.ListviewDisplaynameIndentation = 1
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 73, position 78: the first of eight children of "auth2ecdsap256ca=".
        aMyCommandItem.DisplayName = "certificate mapping"
        aMyCommandItem.Switch = "certmapping:"
        ' Keyed to "auth2ecdsap256ca=".
        aMyCommandItem.DependencyPolicies = "auth2ecdsap256ca=^1~2"
        aMyCommandItem.ListviewDisplaynameIndentation = 2
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        IncrementComboIndex(True, True)
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "Yes", "yes", IncrementComboIndex(False, False))
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "No", "no", IncrementComboIndex(False, False))
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 74, position 79. It follows certificate mapping directly, as in every section-2
        ' sub-list.
        aMyCommandItem.DisplayName = "CA type"
        aMyCommandItem.Switch = "catype:"
        aMyCommandItem.DependencyPolicies = "auth2ecdsap256ca=^1~2"
        aMyCommandItem.ListviewDisplaynameIndentation = 2
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        IncrementComboIndex(True, True)
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "Root", "root", IncrementComboIndex(False, False))
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "Intermediate", "intermediate", IncrementComboIndex(False, False))
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 75, position 80. It is the counterpart of index 32.
        aMyCommandItem.DisplayName = "certificate hash"
        aMyCommandItem.Switch = "certhash:"
        aMyCommandItem.DependencyPolicies = "auth2ecdsap256ca=^1~2"
        aMyCommandItem.ListviewDisplaynameIndentation = 2
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 76, position 81. It is the counterpart of index 33.
        aMyCommandItem.DisplayName = "follow renewal"
        aMyCommandItem.Switch = "followrenewal:"
        aMyCommandItem.DependencyPolicies = "auth2ecdsap256ca=^1~2"
        aMyCommandItem.ListviewDisplaynameIndentation = 2
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        IncrementComboIndex(True, True)
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "Yes", "yes", IncrementComboIndex(False, False))
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "No", "no", IncrementComboIndex(False, False))
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 77, position 82. It is the counterpart of index 34.
        aMyCommandItem.DisplayName = "certificate EKU"
        aMyCommandItem.Switch = "certeku:"
        aMyCommandItem.DependencyPolicies = "auth2ecdsap256ca=^1~2"
        aMyCommandItem.ListviewDisplaynameIndentation = 2
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 78, position 83. It is the counterpart of index 35.
        aMyCommandItem.DisplayName = "certificate name"
        aMyCommandItem.Switch = "certname:"
        aMyCommandItem.DependencyPolicies = "auth2ecdsap256ca=^1~2"
        aMyCommandItem.ListviewDisplaynameIndentation = 2
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 79, position 84. It is the counterpart of index 36.
        aMyCommandItem.DisplayName = "certificate name type"
        aMyCommandItem.Switch = "certnametype:"
        aMyCommandItem.DependencyPolicies = "auth2ecdsap256ca=^1~2"
        aMyCommandItem.ListviewDisplaynameIndentation = 2
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        IncrementComboIndex(True, True)
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "SubjectAltDNS", "subjectaltdns", IncrementComboIndex(False, False))
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "SubjectAltEmail", "subjectaltemail", IncrementComboIndex(False, False))
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "SubjectCN", "subjectcn", IncrementComboIndex(False, False))
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "SubjectOU", "subjectou", IncrementComboIndex(False, False))
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "SubjectO", "subjecto", IncrementComboIndex(False, False))
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "SubjectDC", "subjectdc", IncrementComboIndex(False, False))
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 80, position 85: the last child of "auth2ecdsap256ca=".
        aMyCommandItem.DisplayName = "certificate criteria type"
        aMyCommandItem.Switch = "certcriteriatype:"
        aMyCommandItem.DependencyPolicies = "auth2ecdsap256ca=^1~2"
        aMyCommandItem.ListviewDisplaynameIndentation = 2
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        IncrementComboIndex(True, True)
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "Selection", "selection", IncrementComboIndex(False, False))
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "Validation", "validation", IncrementComboIndex(False, False))
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "Both", "both", IncrementComboIndex(False, False))
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        'Authentication 2 ECDSAP 384 conditional sections
        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 81, position 86. Parent of indices 82 to 89.
        aMyCommandItem.DisplayName = "Authentication 2 ECDSAP 384 CA name"
        ' This is the third and last section-2 parent. Its Switch is the text that the eight
        ' policy strings below copy.
        aMyCommandItem.Switch = "auth2ecdsap384ca="
        aMyCommandItem.ListviewDisplaynameIndentation = 1
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 82, position 87: the first of eight children of "auth2ecdsap384ca=".
        aMyCommandItem.DisplayName = "certificate mapping"
        aMyCommandItem.Switch = "certmapping:"
        ' Keyed to "auth2ecdsap384ca=".
        aMyCommandItem.DependencyPolicies = "auth2ecdsap384ca=^1~2"
        aMyCommandItem.ListviewDisplaynameIndentation = 2
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        IncrementComboIndex(True, True)
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "Yes", "yes", IncrementComboIndex(False, False))
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "No", "no", IncrementComboIndex(False, False))
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 83, position 88. It is the counterpart of index 31.
        aMyCommandItem.DisplayName = "CA type"
        aMyCommandItem.Switch = "catype:"
        aMyCommandItem.DependencyPolicies = "auth2ecdsap384ca=^1~2"
        aMyCommandItem.ListviewDisplaynameIndentation = 2
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        IncrementComboIndex(True, True)
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "Root", "root", IncrementComboIndex(False, False))
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "Intermediate", "intermediate", IncrementComboIndex(False, False))
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 84, position 89. It is the counterpart of index 32.
        aMyCommandItem.DisplayName = "certificate hash"
        aMyCommandItem.Switch = "certhash:"
        aMyCommandItem.DependencyPolicies = "auth2ecdsap384ca=^1~2"
        aMyCommandItem.ListviewDisplaynameIndentation = 2
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 85, position 90. It is the counterpart of index 33.
        aMyCommandItem.DisplayName = "follow renewal"
        aMyCommandItem.Switch = "followrenewal:"
        aMyCommandItem.DependencyPolicies = "auth2ecdsap384ca=^1~2"
        aMyCommandItem.ListviewDisplaynameIndentation = 2
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        IncrementComboIndex(True, True)
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "Yes", "yes", IncrementComboIndex(False, False))
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "No", "no", IncrementComboIndex(False, False))
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 86, position 91. It is the counterpart of index 34.
        aMyCommandItem.DisplayName = "certificate EKU"
        aMyCommandItem.Switch = "certeku:"
        aMyCommandItem.DependencyPolicies = "auth2ecdsap384ca=^1~2"
        aMyCommandItem.ListviewDisplaynameIndentation = 2
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 87, position 92. It is the counterpart of index 35.
        aMyCommandItem.DisplayName = "certificate name"
        aMyCommandItem.Switch = "certname:"
        aMyCommandItem.DependencyPolicies = "auth2ecdsap384ca=^1~2"
        aMyCommandItem.ListviewDisplaynameIndentation = 2
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 88, position 93. It is the counterpart of index 36.
        aMyCommandItem.DisplayName = "certificate name type"
        aMyCommandItem.Switch = "certnametype:"
        aMyCommandItem.DependencyPolicies = "auth2ecdsap384ca=^1~2"
        aMyCommandItem.ListviewDisplaynameIndentation = 2
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        IncrementComboIndex(True, True)
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "SubjectAltDNS", "subjectaltdns", IncrementComboIndex(False, False))
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "SubjectAltEmail", "subjectaltemail", IncrementComboIndex(False, False))
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "SubjectCN", "subjectcn", IncrementComboIndex(False, False))
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "SubjectOU", "subjectou", IncrementComboIndex(False, False))
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "SubjectO", "subjecto", IncrementComboIndex(False, False))
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "SubjectDC", "subjectdc", IncrementComboIndex(False, False))
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 89, position 94: the last child of "auth2ecdsap384ca=" and the last entry in group
        ' 4 colour.
        aMyCommandItem.DisplayName = "certificate criteria type"
        aMyCommandItem.Switch = "certcriteriatype:"
        aMyCommandItem.DependencyPolicies = "auth2ecdsap384ca=^1~2"
        aMyCommandItem.ListviewDisplaynameIndentation = 2
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        IncrementComboIndex(True, True)
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "Selection", "selection", IncrementComboIndex(False, False))
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "Validation", "validation", IncrementComboIndex(False, False))
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "Both", "both", IncrementComboIndex(False, False))
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        ' After this store the array holds 90 elements. Four options and the help entry remain.
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 90, position 95. Colour returns to group 1 for the last four options.
        aMyCommandItem.DisplayName = "QM PFS"
        ' QM PFS sits at indentation 1 after the sub-lists, outside both authentication sections,
        ' and has no policy string.
        aMyCommandItem.Switch = "qmpfs="
        aMyCommandItem.ListviewDisplaynameIndentation = 1
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' Upper bound 6 for Count 7. "none" is last and marked default.
        ReDim aMyCommandItem.ComboBoxItems.Item(6)
        aMyCommandItem.ComboBoxItems.Count = 7
        IncrementComboIndex(True, True)
        ' Seven choices mean 14 counter calls after the reset. "none" is written last, so the
        ' "(default)" choice here ends the list instead of starting it.
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "DHGroup1"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "dhgroup1"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "DHGroup2"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "dhgroup2"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "DHGroup14"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "dhgroup14"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "ECDHP256"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "ecdhp256"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "ECDHP384"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "ecdhp384"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Main Mode"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "mainmode"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "None (default)"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "none"
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 91, position 96.
        aMyCommandItem.DisplayName = "QM Security Methods"
        aMyCommandItem.Switch = "qmsecmethods="
        aMyCommandItem.ListviewDisplaynameIndentation = 1
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' Upper bound 0 for Count 1.
        ReDim aMyCommandItem.ComboBoxItems.Item(0)
        aMyCommandItem.ComboBoxItems.Count = 1
        IncrementComboIndex(True, True)
        ' "Default" here is a real choice whose Switch is "default", not a "(default)" marker on
        ' some other choice. It is the only choice in this list.
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Default"
        aMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "default"
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 92, position 97.
        aMyCommandItem.DisplayName = "Exempt IPSEC protected connections"
        aMyCommandItem.Switch = "exemptipsecprotectedconnections="
        aMyCommandItem.ListviewDisplaynameIndentation = 1
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' Builds its Yes/No list with SetComboBoxData rather than assigning yesNoCombO_ as Enable
        ' does.
        IncrementComboIndex(True, True)
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "Yes", "yes", IncrementComboIndex(False, False))
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "No", "no", IncrementComboIndex(False, False))
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        aMyCommandItem = InitializeMyCommandItem()
        aMyCommandItem.Index = iMyCommandItemIndex
        ' Index 93, position 98. This is the last option.
        aMyCommandItem.DisplayName = "Apply Authz"
        aMyCommandItem.Switch = "applyauthz="
        aMyCommandItem.ListviewDisplaynameIndentation = 1
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' The Yes/No pair is built the same way as at index 92, with SetComboBoxData rather than
        ' yesNoCombO_.
        IncrementComboIndex(True, True)
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "Yes", "yes", IncrementComboIndex(False, False))
        SetComboBoxData(aMyCommandItem.ComboBoxItems, "No", "no", IncrementComboIndex(False, False))
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        ' Slot 93 holds the last option. The array has 94 elements before the help entry is added.
        oReturn.Item(iMyCommandItemIndex) = aMyCommandItem

        'Help item
        Dim aHelpItem As New MyCommandItem
        ' Raises the same counters as the options, so the help entry is index 94, position 99. It
        ' must stay the final block so that Count below covers it.
        iMyCommandItemIndex += 1
        iSyntaxPosition += 1
        ' aHelpItem comes from New, not InitializeMyCommandItem. Apart from the fields set in this
        ' block, it keeps MyCommandItem's own initial values rather than whatever
        ' InitializeMyCommandItem gives the options.
        aHelpItem.Index = iMyCommandItemIndex
        aHelpItem.DisplayName = "Help"
        ' This entry has no InputControlType set.
        aHelpItem.Switch = "/?"
        ' ExecuteOnDBLClick and IsHelpItem are set on this entry only.
        aHelpItem.ExecuteOnDBLClick = True
        ' The help colour is a separate field from the item-group colours used for indices 0 to
        ' 93.
        aHelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        aHelpItem.IsHelpItem = True
        ' 94 + 5 = 99, so the help entry keeps the same offset between Index and SyntaxPosition as
        ' every option.
        aHelpItem.SyntaxPosition = iSyntaxPosition
        ' Upper bound 94 gives the array its final length of 95 elements.
        ReDim Preserve oReturn.Item(iMyCommandItemIndex)
        oReturn.Item(iMyCommandItemIndex) = aHelpItem

        ' 94 + 1 = 95. This reads the counter, so added or removed blocks need no change here, but
        ' it must stay after the last store.
        oReturn.Count = iMyCommandItemIndex + 1
        ' The collection is returned with Count 95 and an Item array of exactly 95 elements, in
        ' which Item(i).Index equals i for every slot from 0 to 94.
        Return oReturn
    End Function

End Module
