Option Explicit On
Option Strict On

''' <summary>
''' Assembles the dynamic-port-range option list as a MyCommandItemCollection holding a protocol
''' choice, a store choice and a help entry, in that order. One running index and one running syntax
''' position advance together for each entry. Every entry is appended by growing the collection's
''' array with ReDim Preserve and then storing into the new last slot. Count is set only after the
''' last entry, and the finished collection is returned to the caller.
''' </summary>
Module Netsh_Interface_IP_Show_DynPortRange
    ''' <summary>
    ''' Builds the dynamic-port-range options: protocol, store, then help, at syntax positions
    ''' 6, 7 and 8.
    ''' </summary>
    Public Function InitializeNetshInterfaceIPShowDynPortRangeData() As MyCommandItemCollection
        Dim tmpMyCommandItemCollection As New MyCommandItemCollection
        tmpMyCommandItemCollection.ExtractDataOfSelectedItemOnly = False

        ' The collection is flagged as the end of its branch, and its selection starts at -1,
        ' below the first index 0 that this builder assigns.
        tmpMyCommandItemCollection.IsEndOfBranch = True
        tmpMyCommandItemCollection.CurrentlySelectedItemIndex = -1
        Dim tmpMyCommandItem As New MyCommandItem
        ' Both counters sit one below their first value because each entry increments them before
        ' use, so index -1 becomes 0 and position 5 becomes 6.
        Dim tmpMyCommandItemIndex As Integer = -1
        Dim tmpSyntaxPosition As Integer = 5

        ' Each option starts from the value InitializeMyCommandItem returns, not from the previous
        ' option's fields.
        tmpMyCommandItem = InitializeMyCommandItem()
        tmpMyCommandItemIndex += 1
        tmpSyntaxPosition += 1
        tmpMyCommandItem.DisplayName = "Protocol"
        tmpMyCommandItem.Switch = "protocol="
        tmpMyCommandItem.Index = tmpMyCommandItemIndex
        tmpMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' Protocol is the only option in this list marked required.
        tmpMyCommandItem.IsRequired = True
        ' Two slots, 0 and 1, with Count 2 to match. TCP fills the first and UDP the second.
        ReDim tmpMyCommandItem.ComboBoxItems.Item(1)
        tmpMyCommandItem.ComboBoxItems.Count = 2
        ' The call with True comes first. Each later call with False returns the slot index used
        ' by the next DisplayName or Switch write, so the order of these lines decides which slot
        ' each value reaches.
        IncrementComboIndex(True, True)
        tmpMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "TCP"
        tmpMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "tcp"
        tmpMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "UDP"
        tmpMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "udp"
        tmpMyCommandItem.ConcatenateTextValueToPrevText = True
        tmpMyCommandItem.SyntaxPosition = tmpSyntaxPosition
        tmpMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' Preserve keeps earlier entries as the array grows to the new index.
        ReDim Preserve tmpMyCommandItemCollection.Item(tmpMyCommandItemIndex)
        tmpMyCommandItemCollection.Item(tmpMyCommandItemIndex) = tmpMyCommandItem

        ' The second option takes index 1 and syntax position 7.
        tmpMyCommandItem = InitializeMyCommandItem()
        tmpMyCommandItemIndex += 1
        tmpSyntaxPosition += 1
        tmpMyCommandItem.Index = tmpMyCommandItemIndex
        tmpMyCommandItem.DisplayName = "Store"
        tmpMyCommandItem.Switch = "store="
        tmpMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' ReDim without Preserve gives this item its own two-slot combo array, and there is
        ' nothing in it yet to keep.
        ReDim tmpMyCommandItem.ComboBoxItems.Item(1)
        tmpMyCommandItem.ComboBoxItems.Count = 2
        IncrementComboIndex(True, True)
        ' The choice labelled as default comes first, so keep "active" ahead of "persistent".
        tmpMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Show information in the stack (default)"
        tmpMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "active"
        tmpMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Show persistent information"
        tmpMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "persistent"
        tmpMyCommandItem.ConcatenateTextValueToPrevText = True
        tmpMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpMyCommandItem.SyntaxPosition = tmpSyntaxPosition
        ReDim Preserve tmpMyCommandItemCollection.Item(tmpMyCommandItemIndex)
        tmpMyCommandItemCollection.Item(tmpMyCommandItemIndex) = tmpMyCommandItem

        ' Made with New rather than InitializeMyCommandItem, so only the fields set below
        ' apply.
        Dim tmpHelpMyCommandItem As New MyCommandItem

        ' Help takes index 2 and syntax position 8, the last value of each counter.
        tmpMyCommandItemIndex += 1
        tmpSyntaxPosition += 1
        tmpHelpMyCommandItem.Index = tmpMyCommandItemIndex
        tmpHelpMyCommandItem.DisplayName = "Help"
        tmpHelpMyCommandItem.Switch = "/?"
        tmpHelpMyCommandItem.ExecuteOnDBLClick = True
        tmpHelpMyCommandItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        tmpHelpMyCommandItem.IsHelpItem = True
        tmpHelpMyCommandItem.SyntaxPosition = tmpSyntaxPosition
        ReDim Preserve tmpMyCommandItemCollection.Item(tmpMyCommandItemIndex)
        tmpMyCommandItemCollection.Item(tmpMyCommandItemIndex) = tmpHelpMyCommandItem
        ' Last index 2 plus one gives Count 3.
        tmpMyCommandItemCollection.Count = tmpMyCommandItemIndex + 1
        ' Assigning to the function name sets the value handed back to the caller.
        InitializeNetshInterfaceIPShowDynPortRangeData = tmpMyCommandItemCollection
    End Function

End Module
