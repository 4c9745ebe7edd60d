Option Explicit On
Option Strict On

''' <summary>
''' Builds the four-entry option list (interface, display level, store, help) for showing an
''' interface's IP addresses, and returns it from one call. Each entry is made in turn. Its Index
''' and SyntaxPosition rise together, the item array grows by one slot per entry, and Count is set
''' only after the last entry is stored. The two combo lists are filled through IncrementComboIndex.
''' The (True, True) call comes first, then each DisplayName/Switch write takes its slot from a
''' (False, True) call.
''' </summary>
Module Netsh_Interface_IP_Show_IPAddresses
    ''' <summary>
    ''' Builds the IP-address options: interface name, display level, store, then help, at
    ''' syntax positions 6 to 9.
    ''' </summary>
    Public Function InitializeNetshInterfaceIPShowIPAddressesData() As MyCommandItemCollection
        Dim tmpMyCommandItemCollection As New MyCommandItemCollection
        ' Parameter lists set this False with IsEndOfBranch True, as here. The sub-command levels
        ' instead set ExtractDataOfSelectedItemOnly True and leave IsEndOfBranch unset.
        tmpMyCommandItemCollection.ExtractDataOfSelectedItemOnly = False

        tmpMyCommandItemCollection.IsEndOfBranch = True
        ' The starting value -1 lies outside the 0-based range of item indexes.
        tmpMyCommandItemCollection.CurrentlySelectedItemIndex = -1
        Dim tmpMyCommandItem As New MyCommandItem
        ' Starting at -1 and 5 means each entry's first increments give index 0 and position 6, so
        ' the four entries end at indexes 0 to 3 and positions 6 to 9.
        Dim tmpMyCommandItemIndex As Integer = -1
        Dim tmpSyntaxPosition As Integer = 5

        tmpMyCommandItem = InitializeMyCommandItem()
        tmpMyCommandItemIndex += 1
        tmpSyntaxPosition += 1
        tmpMyCommandItem.Index = tmpMyCommandItemIndex
        tmpMyCommandItem.DisplayName = "Interface Name"
        ' This list passes the interface as "interface=" and keeps group 43, which the "interface="
        ' items elsewhere use.
        tmpMyCommandItem.Switch = "interface="
        tmpMyCommandItem.SharedValuesGroupIndex = 43
        tmpMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        tmpMyCommandItem.BrowseDialogType = BrowseDialogTypeStruct.NicName
        ' Interface names can contain spaces, so the value is marked for quoting.
        tmpMyCommandItem.AutoQuote = True
        tmpMyCommandItem.ConcatenateTextValueToPrevText = True
        tmpMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpMyCommandItem.SyntaxPosition = tmpSyntaxPosition
        ' The array must be grown to Index + 1 before the assignment, or the store below would be
        ' out of range; Preserve keeps the entries already added.
        ReDim Preserve tmpMyCommandItemCollection.Item(tmpMyCommandItemIndex)
        tmpMyCommandItemCollection.Item(tmpMyCommandItemIndex) = tmpMyCommandItem

        tmpMyCommandItem = InitializeMyCommandItem()
        tmpMyCommandItemIndex += 1
        tmpSyntaxPosition += 1
        tmpMyCommandItem.Index = tmpMyCommandItemIndex
        tmpMyCommandItem.DisplayName = "Level Of Display"
        tmpMyCommandItem.Switch = "level="
        ' Group 44 matches the display-level items in the other show builders.
        tmpMyCommandItem.SharedValuesGroupIndex = 44
        tmpMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' Slots 0 and 1 with Count 2; both must change together.
        ReDim tmpMyCommandItem.ComboBoxItems.Item(1)
        tmpMyCommandItem.ComboBoxItems.Count = 2
        ' This call must come before the writes below. Each write fetches its slot through its own
        ' (False, True) call, so reordering or dropping one changes which slot later writes reach.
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

        ' Unlike the interface and level entries, this one sets no SharedValuesGroupIndex.
        tmpMyCommandItem = InitializeMyCommandItem()
        tmpMyCommandItemIndex += 1
        tmpSyntaxPosition += 1
        tmpMyCommandItem.Index = tmpMyCommandItemIndex
        tmpMyCommandItem.DisplayName = "Store"
        tmpMyCommandItem.Switch = "store="
        tmpMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' Sized and counted the same way as the level list, two slots with Count 2, so adding a
        ' choice means raising both.
        ReDim tmpMyCommandItem.ComboBoxItems.Item(1)
        tmpMyCommandItem.ComboBoxItems.Count = 2
        IncrementComboIndex(True, True)
        ' The "active" choice is labelled as default and is kept first.
        tmpMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Show addresses in the stack (default)"
        tmpMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "active"
        tmpMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Show persistent addresses"
        tmpMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "persistent"
        tmpMyCommandItem.ConcatenateTextValueToPrevText = True
        tmpMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpMyCommandItem.SyntaxPosition = tmpSyntaxPosition
        ReDim Preserve tmpMyCommandItemCollection.Item(tmpMyCommandItemIndex)
        tmpMyCommandItemCollection.Item(tmpMyCommandItemIndex) = tmpMyCommandItem

        ' Made with New rather than InitializeMyCommandItem, so only the fields set below
        ' apply.
        Dim tmpHelpMyCommandItem As New MyCommandItem

        ' The help entry gets index 3 and position 9, the last of both sequences, because no
        ' increment follows it.
        tmpMyCommandItemIndex += 1
        tmpSyntaxPosition += 1
        tmpHelpMyCommandItem.Index = tmpMyCommandItemIndex
        tmpHelpMyCommandItem.DisplayName = "Help"
        tmpHelpMyCommandItem.Switch = "/?"
        ' No AutoQuote or concatenation flag is set on this entry. Instead it is marked to run on
        ' double-click and flagged as the help item.
        tmpHelpMyCommandItem.ExecuteOnDBLClick = True
        tmpHelpMyCommandItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        tmpHelpMyCommandItem.IsHelpItem = True
        tmpHelpMyCommandItem.SyntaxPosition = tmpSyntaxPosition
        ReDim Preserve tmpMyCommandItemCollection.Item(tmpMyCommandItemIndex)
        tmpMyCommandItemCollection.Item(tmpMyCommandItemIndex) = tmpHelpMyCommandItem
        ' Last index 3 plus one gives Count 4.
        tmpMyCommandItemCollection.Count = tmpMyCommandItemIndex + 1
        ' Assigning to the function name sets the return value of the finished collection.
        InitializeNetshInterfaceIPShowIPAddressesData = tmpMyCommandItemCollection
    End Function

End Module
