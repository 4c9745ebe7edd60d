''' <summary>
''' Builds the list of settable global TCP parameters: twelve option items followed by a Help item,
''' thirteen in all. Each option item starts from InitializeMyCommandItem and takes its index, a
''' switch ending in "=", and an input control. The control is either a combo box of preset values
''' or a free text box. Each item also gets the shared group background color and its own syntax
''' position, and is then appended to the collection. Combo values are written in two styles:
''' through IncrementComboIndex(False, True) directly, or through SetComboBoxData. Both styles begin
''' with IncrementComboIndex(True, True). The collection is flagged as the end of its branch, and
''' ExtractDataOfSelectedItemOnly is off.
''' </summary>
Module Interface_TCP_Set_Global
    Public Function InitializeNetshInterfaceTCPSetGlobalData() As MyCommandItemCollection
        Dim InterfaceTcpSetGlobalData As New MyCommandItemCollection
        InterfaceTcpSetGlobalData.ExtractDataOfSelectedItemOnly = False
        InterfaceTcpSetGlobalData.IsEndOfBranch = True
        InterfaceTcpSetGlobalData.CurrentlySelectedItemIndex = -1

        Dim TempItem As New MyCommandItem

        Dim ItemIndex As Integer = -1
        ' SyntaxPosition starts at 5 and is raised before each item. The options therefore take
        ' positions 6 through 17 and Help takes 18, one position per item. The delete list, by
        ' contrast, gives all its entries position 5.
        Dim SyntaxPosition As Integer = 5

        ' Get 1st Possible Global Item
        TempItem = InitializeMyCommandItem()

        ' Index and SyntaxPosition rise together, so item n (counting from 0) sits at position 6 +
        ' n. For example, the congestion provider item is index 3 at position 9.
        ItemIndex += 1
        SyntaxPosition += 1

        TempItem.Index = ItemIndex
        TempItem.DisplayName = "Receive Side Scaling"
        TempItem.Switch = "rss="
        TempItem.InputControlType = InputControlTypeEnum.ComboBox
        ' ReDim with upper bound 2 gives slots 0, 1 and 2, which matches the Count of 3 set on the
        ' next line. The bound and Count are set separately, so both must change together.
        ReDim TempItem.ComboBoxItems.Item(2)
        TempItem.ComboBoxItems.Count = 3


        ' This call runs once for each combo item, before the item's first value is written. Every
        ' combo block in this file begins the same way, whichever fill style follows.
        IncrementComboIndex(True, True)
        ' Possible Values

        TempItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Enable receive-side scaling."
        ' This Switch and the DisplayName just above it each take their slot from their own
        ' IncrementComboIndex(False, True) call. Which slot a value lands in therefore depends on
        ' the number and order of these calls, so keep each pair together and in this order.
        TempItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "enabled"

        ' There are three value pairs for three slots. Adding a fourth pair would need the ReDim
        ' bound raised to 3 and Count raised to 4.
        TempItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Disable receive-side scaling."
        TempItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "disabled"

        TempItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Restore receive-side scaling state to the system default."
        TempItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "default"


        ' Every option item in this list ends with the same three settings:
        ' ConcatenateTextValueToPrevText on, the group background color, and the current syntax
        ' position.
        TempItem.ConcatenateTextValueToPrevText = True
        TempItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TempItem.SyntaxPosition = SyntaxPosition

        ' The collection grows by one slot and the filled item is stored at ItemIndex, the same
        ' value written into TempItem.Index.
        ReDim Preserve InterfaceTcpSetGlobalData.Item(ItemIndex)
        InterfaceTcpSetGlobalData.Item(ItemIndex) = TempItem

        ' Get Next Possible Global Item

        TempItem = InitializeMyCommandItem()

        ItemIndex += 1
        ' The chimney item is index 1 at syntax position 7 and follows the same hand-sized,
        ' three-value pattern as the item above.
        SyntaxPosition += 1

        TempItem.Index = ItemIndex
        TempItem.DisplayName = "Chimney Off load"
        TempItem.Switch = "chimney="
        TempItem.InputControlType = InputControlTypeEnum.ComboBox
        ReDim TempItem.ComboBoxItems.Item(2)
        TempItem.ComboBoxItems.Count = 3


        IncrementComboIndex(True, True)
        ' Possible Values

        TempItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Enable Chimney offload."
        TempItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "enabled"

        TempItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Disable Chimney offload."
        TempItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "disabled"

        TempItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Restore Chimney offload to the system default."
        TempItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "default"


        TempItem.ConcatenateTextValueToPrevText = True
        TempItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TempItem.SyntaxPosition = SyntaxPosition

        ReDim Preserve InterfaceTcpSetGlobalData.Item(ItemIndex)
        InterfaceTcpSetGlobalData.Item(ItemIndex) = TempItem

        ' Get Next Possible Global Item
        TempItem = InitializeMyCommandItem()

        ItemIndex += 1
        SyntaxPosition += 1

        TempItem.Index = ItemIndex
        TempItem.DisplayName = "Automatic Tuning Level"
        TempItem.Switch = "autotuninglevel="
        TempItem.InputControlType = InputControlTypeEnum.ComboBox
        ' Upper bound 4 gives slots 0 to 4, matching a Count of 5 for the five tuning levels
        ' below.
        ReDim TempItem.ComboBoxItems.Item(4)
        TempItem.ComboBoxItems.Count = 5

        IncrementComboIndex(True, True)
        ' Possible Values

        TempItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Allow receive window grow beyond default very conservatively."
        ' Combo order follows the order of writing, not any ranking of levels. Here
        ' highlyrestricted takes slot 0, then disabled, restricted, normal and experimental take
        ' slots 1 to 4.
        TempItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "highlyrestricted"

        TempItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Fix receive window at its default value."
        TempItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "disabled"

        TempItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Allow receive window grow beyond default restrictively."
        TempItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "restricted"

        TempItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Allow receive window grow to accomodate almost all scenarios."
        TempItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "normal"

        TempItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Allow receive window to grow to accomodate extreme scenarios."
        TempItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "experimental"

        TempItem.ConcatenateTextValueToPrevText = True
        TempItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TempItem.SyntaxPosition = SyntaxPosition


        ReDim Preserve InterfaceTcpSetGlobalData.Item(ItemIndex)
        InterfaceTcpSetGlobalData.Item(ItemIndex) = TempItem

        ' Get Possible Global Item
        TempItem = InitializeMyCommandItem()

        ItemIndex += 1
        SyntaxPosition += 1

        TempItem.Index = ItemIndex
        TempItem.DisplayName = "Congestion Provider"
        TempItem.Switch = "congestionprovider="
        TempItem.InputControlType = InputControlTypeEnum.ComboBox
        ' Three slots again, for the none, ctcp and default values below.
        ReDim TempItem.ComboBoxItems.Item(2)
        TempItem.ComboBoxItems.Count = 3

        IncrementComboIndex(True, True)
        ' Possible Values
        TempItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Use the built-in standard congestion control algorithm."
        TempItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "none"

        TempItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Use the add-on Compound TCP congestion control algorithm."
        TempItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "ctcp"

        TempItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Restore the selected provider to the system default."
        TempItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "default"

        TempItem.ConcatenateTextValueToPrevText = True
        TempItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TempItem.SyntaxPosition = SyntaxPosition

        ReDim Preserve InterfaceTcpSetGlobalData.Item(ItemIndex)
        InterfaceTcpSetGlobalData.Item(ItemIndex) = TempItem

        ' Get Possible Global Item
        TempItem = InitializeMyCommandItem()

        ItemIndex += 1
        SyntaxPosition += 1

        TempItem.Index = ItemIndex
        TempItem.DisplayName = "Net DMA"
        TempItem.Switch = "netdma="
        TempItem.InputControlType = InputControlTypeEnum.ComboBox
        ' AutoQuote is set on this item, as on every SetComboBoxData item and every text box item
        ' in this list. It is not set on the items whose combo lists are sized by hand.
        TempItem.AutoQuote = True

        ' No ReDim or Count appears in this block before the SetComboBoxData calls, unlike the
        ' hand-sized blocks above.
        IncrementComboIndex(True, True)
        ' Possible Values

        SetComboBoxData(TempItem.ComboBoxItems, "Enabled", "enabled", IncrementComboIndex(False, False))
        ' Each SetComboBoxData call passes the target list, a capitalized label, the lowercase
        ' value and an index from IncrementComboIndex(False, False). The hand-written blocks pass
        ' True as the second argument instead.
        SetComboBoxData(TempItem.ComboBoxItems, "Disabled", "disabled", IncrementComboIndex(False, False))
        SetComboBoxData(TempItem.ComboBoxItems, "Default", "default", IncrementComboIndex(False, False))

        TempItem.ConcatenateTextValueToPrevText = True
        TempItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TempItem.SyntaxPosition = SyntaxPosition

        ReDim Preserve InterfaceTcpSetGlobalData.Item(ItemIndex)
        InterfaceTcpSetGlobalData.Item(ItemIndex) = TempItem

        ' Get Possible Global Item
        TempItem = InitializeMyCommandItem()

        ItemIndex += 1
        SyntaxPosition += 1

        TempItem.Index = ItemIndex
        ' The DCA item repeats the Net DMA pattern exactly: AutoQuote on and the same three
        ' values, at index 5 and position 11.
        TempItem.DisplayName = "DCA"
        TempItem.Switch = "dca="
        TempItem.InputControlType = InputControlTypeEnum.ComboBox
        TempItem.AutoQuote = True

        IncrementComboIndex(True, True)
        ' Possible Values

        SetComboBoxData(TempItem.ComboBoxItems, "Enabled", "enabled", IncrementComboIndex(False, False))
        SetComboBoxData(TempItem.ComboBoxItems, "Disabled", "disabled", IncrementComboIndex(False, False))
        SetComboBoxData(TempItem.ComboBoxItems, "Default", "default", IncrementComboIndex(False, False))

        TempItem.ConcatenateTextValueToPrevText = True
        TempItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TempItem.SyntaxPosition = SyntaxPosition

        ReDim Preserve InterfaceTcpSetGlobalData.Item(ItemIndex)
        InterfaceTcpSetGlobalData.Item(ItemIndex) = TempItem

        ' Get Possible Global Item
        TempItem = InitializeMyCommandItem()

        ItemIndex += 1
        SyntaxPosition += 1

        TempItem.Index = ItemIndex
        TempItem.DisplayName = "ECN Capability"
        TempItem.Switch = "ecncapability="
        TempItem.InputControlType = InputControlTypeEnum.ComboBox
        ' The ECN item goes back to the hand-sized style: bound 2, Count 3, three pairs.
        ReDim TempItem.ComboBoxItems.Item(2)
        TempItem.ComboBoxItems.Count = 3

        IncrementComboIndex(True, True)
        ' Possible Values

        TempItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Enable ECN Capability."
        TempItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "enabled"

        TempItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Disable ECN Capability."
        TempItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "disabled"

        TempItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Restore ECN Capability to the system default."
        TempItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "default"

        TempItem.ConcatenateTextValueToPrevText = True
        TempItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TempItem.SyntaxPosition = SyntaxPosition

        ReDim Preserve InterfaceTcpSetGlobalData.Item(ItemIndex)
        InterfaceTcpSetGlobalData.Item(ItemIndex) = TempItem

        ' Get Possible Global Item
        TempItem = InitializeMyCommandItem()

        ItemIndex += 1
        SyntaxPosition += 1

        TempItem.Index = ItemIndex
        TempItem.DisplayName = "Time Stamps"
        TempItem.Switch = "timestamps="
        TempItem.InputControlType = InputControlTypeEnum.ComboBox
        ' The timestamps item is also hand-sized with three slots. It is index 7 at position 13.
        ReDim TempItem.ComboBoxItems.Item(2)
        TempItem.ComboBoxItems.Count = 3

        IncrementComboIndex(True, True)
        ' Possible Values

        TempItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Enable RFC 1323 timestamps."
        TempItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "enabled"

        TempItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Disable RFC 1323 timestamps."
        TempItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "disabled"

        TempItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Restore RFC 1323 timestamps to the system default."
        TempItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "default"

        TempItem.ConcatenateTextValueToPrevText = True
        TempItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TempItem.SyntaxPosition = SyntaxPosition

        ReDim Preserve InterfaceTcpSetGlobalData.Item(ItemIndex)
        InterfaceTcpSetGlobalData.Item(ItemIndex) = TempItem

        ' Get Possible Global Item
        TempItem = InitializeMyCommandItem()

        ItemIndex += 1
        SyntaxPosition += 1

        TempItem.Index = ItemIndex
        TempItem.DisplayName = "initial RTO"
        TempItem.Switch = "initialrto="
        ' Initial RTO has no preset values. It uses a TextBox, so the IncrementComboIndex and
        ' ComboBoxItems steps are skipped for this item.
        TempItem.InputControlType = InputControlTypeEnum.TextBox
        TempItem.AutoQuote = True

        TempItem.ConcatenateTextValueToPrevText = True
        TempItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TempItem.SyntaxPosition = SyntaxPosition


        ReDim Preserve InterfaceTcpSetGlobalData.Item(ItemIndex)
        InterfaceTcpSetGlobalData.Item(ItemIndex) = TempItem

        ' Get Possible Global Item
        TempItem = InitializeMyCommandItem()

        ItemIndex += 1
        SyntaxPosition += 1

        TempItem.Index = ItemIndex
        TempItem.DisplayName = "recieve segment coalescing"
        TempItem.Switch = "rsc="
        TempItem.InputControlType = InputControlTypeEnum.ComboBox
        ' Receive segment coalescing uses the SetComboBoxData style with AutoQuote on, at index 9
        ' and position 15.
        TempItem.AutoQuote = True

        IncrementComboIndex(True, True)
        ' Possible Values

        SetComboBoxData(TempItem.ComboBoxItems, "Enabled", "enabled", IncrementComboIndex(False, False))
        SetComboBoxData(TempItem.ComboBoxItems, "Disabled", "disabled", IncrementComboIndex(False, False))
        SetComboBoxData(TempItem.ComboBoxItems, "Default", "default", IncrementComboIndex(False, False))

        TempItem.ConcatenateTextValueToPrevText = True
        TempItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TempItem.SyntaxPosition = SyntaxPosition

        ReDim Preserve InterfaceTcpSetGlobalData.Item(ItemIndex)
        InterfaceTcpSetGlobalData.Item(ItemIndex) = TempItem

        ' Get Possible Global Item
        TempItem = InitializeMyCommandItem()

        ItemIndex += 1
        SyntaxPosition += 1

        TempItem.Index = ItemIndex
        TempItem.DisplayName = "non sack RTT resiliency"
        TempItem.Switch = "nonsackrttresiliency="
        TempItem.InputControlType = InputControlTypeEnum.ComboBox
        ' This item is index 10 at position 16 and has the same three values as the items above
        ' it.
        TempItem.AutoQuote = True

        IncrementComboIndex(True, True)
        ' Possible Values

        SetComboBoxData(TempItem.ComboBoxItems, "Enabled", "enabled", IncrementComboIndex(False, False))
        SetComboBoxData(TempItem.ComboBoxItems, "Disabled", "disabled", IncrementComboIndex(False, False))
        SetComboBoxData(TempItem.ComboBoxItems, "Default", "default", IncrementComboIndex(False, False))

        TempItem.ConcatenateTextValueToPrevText = True
        TempItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TempItem.SyntaxPosition = SyntaxPosition

        ReDim Preserve InterfaceTcpSetGlobalData.Item(ItemIndex)
        InterfaceTcpSetGlobalData.Item(ItemIndex) = TempItem

        ' Get Possible Global Item
        TempItem = InitializeMyCommandItem()

        ItemIndex += 1
        SyntaxPosition += 1

        TempItem.Index = ItemIndex
        TempItem.DisplayName = "max SYN retransmissions"
        TempItem.Switch = "maxsynretransmissions="
        ' Max SYN retransmissions is the second text box item and the last option, at index 11 and
        ' position 17.
        TempItem.InputControlType = InputControlTypeEnum.TextBox
        TempItem.AutoQuote = True

        TempItem.ConcatenateTextValueToPrevText = True
        TempItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TempItem.SyntaxPosition = SyntaxPosition


        ReDim Preserve InterfaceTcpSetGlobalData.Item(ItemIndex)
        InterfaceTcpSetGlobalData.Item(ItemIndex) = TempItem

        ' Help is created with New rather than InitializeMyCommandItem. It gets no
        ' InputControlType and no concatenation flag. It is marked IsHelpItem and uses the help
        ' background color instead of the group color.
        Dim HelpSwitch As New MyCommandItem


        ' Help is placed last, at index 12 and syntax position 18. In the delete list it is placed
        ' first.
        ItemIndex += 1
        SyntaxPosition += 1
        HelpSwitch.Index = ItemIndex
        HelpSwitch.DisplayName = "Help"
        HelpSwitch.Switch = "?"
        HelpSwitch.ExecuteOnDBLClick = True
        HelpSwitch.PermanentBgColor = globalHelpItemBackgroundColoR_
        HelpSwitch.IsHelpItem = True
        HelpSwitch.SyntaxPosition = SyntaxPosition
        ReDim Preserve InterfaceTcpSetGlobalData.Item(ItemIndex)
        InterfaceTcpSetGlobalData.Item(ItemIndex) = HelpSwitch

        ' Twelve options plus Help fill slots 0 to 12, so Count is 12 + 1 = 13.
        InterfaceTcpSetGlobalData.Count = ItemIndex + 1
        Return InterfaceTcpSetGlobalData
    End Function
End Module
