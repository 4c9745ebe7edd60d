' Builds and returns a new collection describing the switches a user can fill in for one command:
' an interface name, a destination address and a display level, followed by a "/?" help entry.
' Each entry is made the same way: take an index and a syntax position from two running counters,
' set its fields, grow the item array by one slot and store the entry there. The collection is
' marked as the end of a branch with no item selected, and its Count is set only after the last
' entry is stored.
Option Explicit On
Option Strict On

Module Netsh_Interface_IP_Show_DestCache
    Public Function InitializeNetshInterfaceIPShowDestCacheData() As MyCommandItemCollection
        Dim tmpMyCommandItemCollection As New MyCommandItemCollection
        tmpMyCommandItemCollection.ExtractDataOfSelectedItemOnly = False

        tmpMyCommandItemCollection.IsEndOfBranch = True
        ' -1 means no entry is selected when the collection is first returned.
        tmpMyCommandItemCollection.CurrentlySelectedItemIndex = -1
        Dim tmpMyCommandItem As New MyCommandItem
        ' Both counters are raised before each entry is filled, so the first entry gets Index 0
        ' and SyntaxPosition 6, and each later entry is one higher in both.
        Dim tmpMyCommandItemIndex As Integer = -1
        Dim tmpSyntaxPosition As Integer = 5

        tmpMyCommandItem = InitializeMyCommandItem()
        tmpMyCommandItemIndex += 1
        tmpSyntaxPosition += 1
        tmpMyCommandItem.Index = tmpMyCommandItemIndex
        tmpMyCommandItem.DisplayName = "Interface Name"
        tmpMyCommandItem.Switch = "interface="
        tmpMyCommandItem.SharedValuesGroupIndex = 43
        tmpMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        tmpMyCommandItem.BrowseDialogType = BrowseDialogTypeStruct.NicName
        tmpMyCommandItem.AutoQuote = True
        tmpMyCommandItem.ConcatenateTextValueToPrevText = True
        tmpMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpMyCommandItem.SyntaxPosition = tmpSyntaxPosition
        ' ReDim Preserve resizes the array to exactly Index + 1 slots and keeps the entries
        ' already stored, so the array length tracks the number of entries added so far.
        ReDim Preserve tmpMyCommandItemCollection.Item(tmpMyCommandItemIndex)
        tmpMyCommandItemCollection.Item(tmpMyCommandItemIndex) = tmpMyCommandItem

        tmpMyCommandItem = InitializeMyCommandItem()
        tmpMyCommandItemIndex += 1
        tmpSyntaxPosition += 1
        tmpMyCommandItem.DisplayName = "Destination Address"
        tmpMyCommandItem.Switch = "address="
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
        ' Two combo slots are created (indices 0 and 1) and Count is set to 2. After the first
        ' IncrementComboIndex(True, True) call, the four assignments write a DisplayName and then
        ' a Switch through the index that IncrementComboIndex returns, so the pairing of labels
        ' with "normal" and "verbose" depends on that helper's counting.
        ReDim tmpMyCommandItem.ComboBoxItems.Item(1)
        tmpMyCommandItem.ComboBoxItems.Count = 2
        IncrementComboIndex(True, True)
        tmpMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Display one line per entry."
        tmpMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "normal"
        tmpMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Display extra information on each entry."
        tmpMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "verbose"
        tmpMyCommandItem.ConcatenateTextValueToPrevText = True
        tmpMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpMyCommandItem.SyntaxPosition = tmpSyntaxPosition
        ReDim Preserve tmpMyCommandItemCollection.Item(tmpMyCommandItemIndex)
        tmpMyCommandItemCollection.Item(tmpMyCommandItemIndex) = tmpMyCommandItem

        ' The help entry is made with New rather than InitializeMyCommandItem, so any field not
        ' set below keeps the type's default value.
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
        ' The help entry took Index 3 and SyntaxPosition 9, so the last index plus one gives a
        ' Count of 4 entries.
        tmpMyCommandItemCollection.Count = tmpMyCommandItemIndex + 1
        InitializeNetshInterfaceIPShowDestCacheData = tmpMyCommandItemCollection
    End Function

End Module
