' Builds and returns a collection describing the switches for one command: interface name, refresh
' rate, display level and store, followed by a "/?" help entry. Each entry takes its Index and
' SyntaxPosition from two counters that are raised before it is filled. The array is then grown by
' one slot and the entry is stored there. The level and store entries also carry a two-choice
' combo list. Count is set only once, after the help entry is stored.
Option Explicit On
Option Strict On

Module Netsh_Interface_IP_Show_Interfaces
    Public Function InitializeNetshInterfaceIPShowInterfacesData() As MyCommandItemCollection
        Dim tmpMyCommandItemCollection As New MyCommandItemCollection
        tmpMyCommandItemCollection.ExtractDataOfSelectedItemOnly = False

        tmpMyCommandItemCollection.IsEndOfBranch = True
        tmpMyCommandItemCollection.CurrentlySelectedItemIndex = -1
        Dim tmpMyCommandItem As New MyCommandItem
        Dim tmpMyCommandItemIndex As Integer = -1
        ' With these starting values, the four regular entries get Index 0 to 3 and SyntaxPosition
        ' 6 to 9. The help entry gets Index 4 and SyntaxPosition 10.
        Dim tmpSyntaxPosition As Integer = 5

        tmpMyCommandItem = InitializeMyCommandItem()
        tmpMyCommandItemIndex += 1
        tmpSyntaxPosition += 1
        tmpMyCommandItem.Index = tmpMyCommandItemIndex
        tmpMyCommandItem.DisplayName = "Interface Name"
        tmpMyCommandItem.Switch = "interface="
        ' Group index 43 is the same value the DestCache builder gives its interface entry, and
        ' the 44 on the level entry below also matches that builder's level entry.
        tmpMyCommandItem.SharedValuesGroupIndex = 43
        tmpMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        tmpMyCommandItem.BrowseDialogType = BrowseDialogTypeStruct.NicName
        tmpMyCommandItem.AutoQuote = True
        tmpMyCommandItem.ConcatenateTextValueToPrevText = True
        tmpMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpMyCommandItem.SyntaxPosition = tmpSyntaxPosition
        ' ReDim Preserve resizes the array to Index + 1 slots while keeping earlier entries, so
        ' each entry lands in the slot equal to its own Index.
        ReDim Preserve tmpMyCommandItemCollection.Item(tmpMyCommandItemIndex)
        tmpMyCommandItemCollection.Item(tmpMyCommandItemIndex) = tmpMyCommandItem

        tmpMyCommandItem = InitializeMyCommandItem()
        tmpMyCommandItemIndex += 1
        tmpSyntaxPosition += 1
        tmpMyCommandItem.DisplayName = "Refresh Rate (Seconds)"
        tmpMyCommandItem.Switch = "rr="
        tmpMyCommandItem.Index = tmpMyCommandItemIndex
        tmpMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        tmpMyCommandItem.ConcatenateTextValueToPrevText = True
        tmpMyCommandItem.AutoQuote = True
        tmpMyCommandItem.SyntaxPosition = tmpSyntaxPosition
        tmpMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ReDim Preserve tmpMyCommandItemCollection.Item(tmpMyCommandItemIndex)
        tmpMyCommandItemCollection.Item(tmpMyCommandItemIndex) = tmpMyCommandItem

        tmpMyCommandItem = InitializeMyCommandItem()
        tmpMyCommandItemIndex += 1
        tmpSyntaxPosition += 1
        tmpMyCommandItem.Index = tmpMyCommandItemIndex
        tmpMyCommandItem.DisplayName = "Level Of Display"
        tmpMyCommandItem.Switch = "level="
        tmpMyCommandItem.SharedValuesGroupIndex = 44
        tmpMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' Two combo slots (indices 0 and 1) are created with Count 2. IncrementComboIndex(True,
        ' True) is called once, and then the four assignments write a DisplayName and then a
        ' Switch at the index it returns, so which label pairs with "normal" or "verbose" depends
        ' on that helper's counting.
        ReDim tmpMyCommandItem.ComboBoxItems.Item(1)
        tmpMyCommandItem.ComboBoxItems.Count = 2
        IncrementComboIndex(True, True)
        tmpMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Display one line per interface."
        tmpMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "normal"
        tmpMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Display extra information on each interface."
        tmpMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "verbose"
        tmpMyCommandItem.ConcatenateTextValueToPrevText = True
        tmpMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpMyCommandItem.SyntaxPosition = tmpSyntaxPosition
        ReDim Preserve tmpMyCommandItemCollection.Item(tmpMyCommandItemIndex)
        tmpMyCommandItemCollection.Item(tmpMyCommandItemIndex) = tmpMyCommandItem

        tmpMyCommandItem = InitializeMyCommandItem()
        tmpMyCommandItemIndex += 1
        tmpSyntaxPosition += 1
        tmpMyCommandItem.Index = tmpMyCommandItemIndex
        tmpMyCommandItem.DisplayName = "Store"
        tmpMyCommandItem.Switch = "store="
        tmpMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' The store entry gets its own two-slot combo array. IncrementComboIndex(True, True) is
        ' called again before its four assignments, just as for the level entry, so each combo is
        ' filled by its own run of calls.
        ReDim tmpMyCommandItem.ComboBoxItems.Item(1)
        tmpMyCommandItem.ComboBoxItems.Count = 2
        IncrementComboIndex(True, True)
        ' The "(default)" text is only part of the label; nothing in this builder selects "active"
        ' in advance.
        tmpMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Show interfaces in the stack (default)"
        tmpMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "active"
        tmpMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Show persistent interfaces"
        tmpMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "persistent"
        tmpMyCommandItem.ConcatenateTextValueToPrevText = True
        tmpMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpMyCommandItem.SyntaxPosition = tmpSyntaxPosition
        ReDim Preserve tmpMyCommandItemCollection.Item(tmpMyCommandItemIndex)
        tmpMyCommandItemCollection.Item(tmpMyCommandItemIndex) = tmpMyCommandItem

        ' The help entry is created with New rather than InitializeMyCommandItem, so fields not
        ' set below keep the type's defaults.
        Dim tmpHelpMyCommandItem As New MyCommandItem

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
        ' The help entry's Index is 4, so Count becomes 5, covering all four switch entries plus
        ' help.
        tmpMyCommandItemCollection.Count = tmpMyCommandItemIndex + 1
        InitializeNetshInterfaceIPShowInterfacesData = tmpMyCommandItemCollection
    End Function

End Module
