' Fills the shared tree node for the IPv6 show DNS command, at child path 8, 6, 10, 3 below the
' caller's parentIndeX_ entry, with two entries: an interface text entry and help. The path must
' already exist. The count and array are set before any entry is stored, and entries are written
' straight into slots 0 and 1. It follows the same pattern as the show address and show global
' files and differs only in node index and entries.
Imports System.Windows
Module IPv6_IPv6_Show_DNS
    '#########################################################
    '#Initialization Code For Netsh Interface  IPv6  IPv6  Show dns
    '#########################################################
    Public Function InitializeNetshInterfaceIPv6IPv6ShowDNSData(ByVal parentIndeX_ As Integer) As alnerel.MyCommandItemCollection
        ' Count 2 with upper bound 1 gives slots 0 and 1; change both together if an entry is
        ' added.
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(3).SubCommandsCollection.Count = 2
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(3).SubCommandsCollection.Item = New alnerel.MyCommandItem(1) {}
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(3).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(3).SubCommandsCollection.IsEndOfBranch = True
        ' A value of -1 leaves this node with no entry index selected at the start, as in the show
        ' address and show global nodes.
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(3).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(3).SubCommandsCollection.ParentName = "Netsh Interface IPv6 Show DNS"
        Dim CurrentItemObj_ As New alnerel.MyCommandItem(), CurrentSubItem_ As MyCommandItem
        Dim RetCol As New alnerel.MyCommandItemCollection()
        '#Item 0
        CurrentSubItem_ = New alnerel.MyCommandItem
        CurrentSubItem_.Index = 0
        CurrentSubItem_.DisplayName = "Interface"
        CurrentSubItem_.Switch = "interface="
        CurrentSubItem_.InputControlType = alnerel.Declarations.InputControlTypeEnum.TextBox
        ' These are the same NicName browse and shared-values settings as the show address
        ' interface entry; here it is the only input entry.
        CurrentSubItem_.BrowseDialogType = alnerel.Declarations.BrowseDialogTypeStruct.NicName
        CurrentSubItem_.SharedValuesGroupIndex = SharedValuesGroupStruct.NicName
        CurrentSubItem_.AutoQuote = True
        CurrentSubItem_.ConcatenateTextValueToPrevText = True
        CurrentSubItem_.PermanentBgColor = alnerel.Declarations.globalItemGroup_1_BackgroundColoR_
        ' Positions 7 and 8 follow the 7-based numbering used by every file here, so help comes
        ' after the interface switch.
        CurrentSubItem_.SyntaxPosition = 7
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0) = CurrentSubItem_
        '#Item 1
        CurrentSubItem_ = New alnerel.MyCommandItem
        CurrentSubItem_.Index = 1
        CurrentSubItem_.DisplayName = "Help"
        CurrentSubItem_.Switch = "?"
        CurrentSubItem_.ExecuteOnDBLClick = True
        CurrentSubItem_.PermanentBgColor = alnerel.Declarations.globalHelpItemBackgroundColoR_
        CurrentSubItem_.IsHelpItem = True
        CurrentSubItem_.SyntaxPosition = 8
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(3).SubCommandsCollection.Item(1) = CurrentSubItem_
        Return RetCol
    End Function
End Module
