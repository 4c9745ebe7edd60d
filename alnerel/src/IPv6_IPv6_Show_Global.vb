' Fills the shared tree node for the IPv6 show global command, at child path 8, 6, 10, 4 below the
' caller's parentIndeX_ entry, with a store choice and help. The node's count, array, flags and
' ParentName are set before any entry is written. Each entry is built in CurrentSubItem_ and then
' stored in its fixed slot. The whole path must already exist when the function runs, because
' every line indexes into it directly.
Imports System.Windows
Module IPv6_IPv6_Show_Global
    '#########################################################
    '#Initialization Code For Netsh Interface  IPv6  IPv6  Show global
    '#########################################################
    Public Function InitializeNetshInterfaceIPv6IPv6ShowGlobalData(ByVal parentIndeX_ As Integer) As alnerel.MyCommandItemCollection
        ' Count 2 and the array's upper bound of 1 both describe the two slots filled below;
        ' change them together.
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(4).SubCommandsCollection.Count = 2
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(4).SubCommandsCollection.Item = New alnerel.MyCommandItem(1) {}
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(4).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(4).SubCommandsCollection.IsEndOfBranch = True
        ' A value of -1 leaves the node with no entry index selected at the start, as in the show
        ' address and show DNS nodes.
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(4).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(4).SubCommandsCollection.ParentName = "Netsh Interface IPv6 Show Global"
        Dim CurrentItemObj_ As New alnerel.MyCommandItem(), CurrentSubItem_ As MyCommandItem
        Dim RetCol As New alnerel.MyCommandItemCollection()
        '#Item 0
        CurrentSubItem_ = New alnerel.MyCommandItem
        CurrentSubItem_.Index = 0
        CurrentSubItem_.DisplayName = "Store"
        CurrentSubItem_.Switch = "store="
        CurrentSubItem_.InputControlType = alnerel.Declarations.InputControlTypeEnum.ComboBox
        CurrentSubItem_.AutoQuote = True
        CurrentSubItem_.ConcatenateTextValueToPrevText = True
        CurrentSubItem_.PermanentBgColor = alnerel.Declarations.globalItemGroup_1_BackgroundColoR_
        ' There are two combo slots, for the store values active and persistent. The first label
        ' calls active the default, but nothing here preselects it.
        CurrentSubItem_.ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
        CurrentSubItem_.ComboBoxItems.Count = 2
        CurrentSubItem_.ComboBoxItems.Item(0).DisplayName = "Show information in Stack (Default)"
        CurrentSubItem_.ComboBoxItems.Item(0).Switch = "active"
        CurrentSubItem_.ComboBoxItems.Item(1).DisplayName = "Show Persistent Information"
        CurrentSubItem_.ComboBoxItems.Item(1).Switch = "persistent"
        ' Store takes position 7 and help takes 8; help keeps the last position, as in every file
        ' here.
        CurrentSubItem_.SyntaxPosition = 7
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0) = CurrentSubItem_
        '#Item 1
        CurrentSubItem_ = New alnerel.MyCommandItem
        CurrentSubItem_.Index = 1
        CurrentSubItem_.DisplayName = "Help"
        CurrentSubItem_.Switch = "?"
        CurrentSubItem_.ExecuteOnDBLClick = True
        CurrentSubItem_.PermanentBgColor = alnerel.Declarations.globalHelpItemBackgroundColoR_
        CurrentSubItem_.IsHelpItem = True
        ' Help is written into slot 1, the last of the two slots allocated above; a third entry
        ' would need a larger array and Count first.
        CurrentSubItem_.SyntaxPosition = 8
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1) = CurrentSubItem_
        Return RetCol
    End Function
End Module
