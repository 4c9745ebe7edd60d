' Fills the shared command tree node for the IPv6 show address command with four option entries:
' interface, level, store and help. The caller's parentIndeX_ selects the top-level tree entry.
' Every line indexes straight into the fixed child path 8, 6, 10, 0 below that entry, so the path
' must already exist before the call. The node's count, item array and flags are set first; then
' each entry is built in CurrentSubItem_ and written into its slot. Entry indexes run 0 to 3 and
' syntax positions 7 to 10, in the same order.
Imports System.Windows
Module IPv6_IPv6_Show_Address
    '#########################################################
    '#Initialization Code For Netsh Interface  IPv6  IPv6  Show address
    '#########################################################
    Public Function InitializeNetshInterfaceIPv6IPv6ShowAddressData(ByVal parentIndeX_ As Integer) As alnerel.MyCommandItemCollection
        ' Count and the array size must agree. New MyCommandItem(3) gives upper bound 3, so there
        ' are four slots, 0 to 3, for the four entries written below. Adding an entry means
        ' raising both.
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(0).SubCommandsCollection.Count = 4
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(0).SubCommandsCollection.Item = New alnerel.MyCommandItem(3) {}
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(0).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(0).SubCommandsCollection.IsEndOfBranch = True
        ' A value of -1 means the node starts with no valid entry index selected.
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(0).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(0).SubCommandsCollection.ParentName = "Netsh Interface IPv6 Show Address"
        Dim CurrentItemObj_ As New alnerel.MyCommandItem(), CurrentSubItem_ As MyCommandItem
        Dim RetCol As New alnerel.MyCommandItemCollection()
        '#Item 0
        CurrentSubItem_ = New alnerel.MyCommandItem
        ' Index repeats the slot number this entry is stored into at the end of its block; the two
        ' must match for every entry.
        CurrentSubItem_.Index = 0
        CurrentSubItem_.DisplayName = "Interface"
        CurrentSubItem_.Switch = "interface="
        CurrentSubItem_.InputControlType = alnerel.Declarations.InputControlTypeEnum.TextBox
        ' This is a free-text entry paired with the NicName browse dialog and the NicName
        ' shared-values group, the same settings the show DNS interface entry uses.
        CurrentSubItem_.BrowseDialogType = alnerel.Declarations.BrowseDialogTypeStruct.NicName
        CurrentSubItem_.SharedValuesGroupIndex = SharedValuesGroupStruct.NicName
        CurrentSubItem_.AutoQuote = True
        CurrentSubItem_.ConcatenateTextValueToPrevText = True
        CurrentSubItem_.PermanentBgColor = alnerel.Declarations.globalItemGroup_1_BackgroundColoR_
        ' SyntaxPosition starts at 7 here and rises by one per entry. This matches the 7-based
        ' numbering the counter-built files get from iCmd starting at 6 and incrementing before
        ' use.
        CurrentSubItem_.SyntaxPosition = 7
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0) = CurrentSubItem_
        '#Item 1
        CurrentSubItem_ = New alnerel.MyCommandItem
        CurrentSubItem_.Index = 1
        CurrentSubItem_.DisplayName = "Level"
        CurrentSubItem_.Switch = "level="
        CurrentSubItem_.InputControlType = alnerel.Declarations.InputControlTypeEnum.ComboBox
        CurrentSubItem_.AutoQuote = True
        CurrentSubItem_.ConcatenateTextValueToPrevText = True
        CurrentSubItem_.PermanentBgColor = alnerel.Declarations.globalItemGroup_1_BackgroundColoR_
        ' Upper bound 1 gives two combo slots, matching Count 2. DisplayName is the label and
        ' Switch is the value text kept with it.
        CurrentSubItem_.ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
        CurrentSubItem_.ComboBoxItems.Count = 2
        CurrentSubItem_.ComboBoxItems.Item(0).DisplayName = "Normal"
        CurrentSubItem_.ComboBoxItems.Item(0).Switch = "normal"
        CurrentSubItem_.ComboBoxItems.Item(1).DisplayName = "Verbose"
        CurrentSubItem_.ComboBoxItems.Item(1).Switch = "verbose"
        CurrentSubItem_.SyntaxPosition = 8
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1) = CurrentSubItem_
        '#Item 2
        CurrentSubItem_ = New alnerel.MyCommandItem
        CurrentSubItem_.Index = 2
        CurrentSubItem_.DisplayName = "Store"
        CurrentSubItem_.Switch = "store="
        CurrentSubItem_.InputControlType = alnerel.Declarations.InputControlTypeEnum.ComboBox
        CurrentSubItem_.AutoQuote = True
        CurrentSubItem_.ConcatenateTextValueToPrevText = True
        CurrentSubItem_.PermanentBgColor = alnerel.Declarations.globalItemGroup_1_BackgroundColoR_
        CurrentSubItem_.ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
        CurrentSubItem_.ComboBoxItems.Count = 2
        CurrentSubItem_.ComboBoxItems.Item(0).DisplayName = "Show information in Stack (Default)"
        CurrentSubItem_.ComboBoxItems.Item(0).Switch = "active"
        CurrentSubItem_.ComboBoxItems.Item(1).DisplayName = "Show Persistent Information"
        CurrentSubItem_.ComboBoxItems.Item(1).Switch = "persistent"
        CurrentSubItem_.SyntaxPosition = 9
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2) = CurrentSubItem_
        '#Item 3
        CurrentSubItem_ = New alnerel.MyCommandItem
        CurrentSubItem_.Index = 3
        CurrentSubItem_.DisplayName = "Help"
        CurrentSubItem_.Switch = "?"
        ' The help entry uses Switch "?" and sets no input control, AutoQuote or concatenation. It
        ' sets ExecuteOnDBLClick and IsHelpItem and takes the help background colour instead of
        ' the group colour. It stays last, with the highest syntax position, 10.
        CurrentSubItem_.ExecuteOnDBLClick = True
        CurrentSubItem_.PermanentBgColor = alnerel.Declarations.globalHelpItemBackgroundColoR_
        CurrentSubItem_.IsHelpItem = True
        CurrentSubItem_.SyntaxPosition = 10
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3) = CurrentSubItem_
        Return RetCol
    End Function
End Module
