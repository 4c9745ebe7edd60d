' Fills the portproxy delete node of the shared command tree with five entries: four
' address-family pairs and a help entry. The node is reached from NetCommandsVirtualListviewTrEE_
' through the root index passed in and then the fixed path 8, 8, 1, so that node must already
' exist. After the node is sized and flagged, each pair entry gets its display text, switch,
' syntax position and index. Its own initializer then fills that entry's parameters, using the
' same root index.
Imports System.Drawing
Module PortProxy_Delete

#Region "Netsh Initializations netsh Interface PortProxy Delete Data"
    ''' <summary>
    ''' Works only by side effect on NetCommandsVirtualListviewTrEE_: no return value is assigned,
    ''' and the values returned by the four child initializers are discarded. An out-of-range
    ''' parentIndeX_ or a missing node on the 8, 8, 1 path makes the first statement fail.
    ''' </summary>
    Function InitializeNetshInterfacePortProxyDeleteData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        'create instants of MyCommandItem class to hold data for each sub item for netsh interface portproxy delete

        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4)
        ' ReDim with upper bound 4 yields five elements, 0 through 4, and Count is set to 4 + 1 =
        ' 5 to match. Without Preserve, ReDim replaces whatever the node held before, so it has to
        ' run before any entry is filled.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(1).SubCommandsCollection.Count = 4 + 1

        'extract data from selected item only
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(1).SubCommandsCollection.ExtractDataOfSelectedItemOnly = True

        'currently selected item is nothing i,e -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(1).SubCommandsCollection.CurrentlySelectedItemIndex = -1

        ' The child initializers name their own collections with this text plus the pair switch,
        ' for example "Netsh Interface PortProxy Delete v4tov4".
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(1).SubCommandsCollection.ParentName = "Netsh Interface PortProxy Delete"

        ' Every entry gets the same four fields, and Index always equals its array slot, 0 to 4.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).DisplayName = "IPv4 to IPv4"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).Switch = "v4tov4"
        ' All five entries share SyntaxPosition 6, while the parameters one level down use 7 to
        ' 10, so the numbers grow with depth.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).Index = 0
        ' Must come after the ReDim and after this entry's fields are set, because the initializer
        ' walks to Item(0) of this collection and resizes that entry's own SubCommandsCollection.
        InitializeNetshInterfacePortProxyDeletev4tov4Data(parentIndeX_)

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).DisplayName = "IPv4 to IPv6"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).Switch = "v4tov6"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).Index = 1
        InitializeNetshInterfacePortProxyDeletev4tov6Data(parentIndeX_)

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).DisplayName = "IPv6 to IPv4"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).Switch = "v6tov4"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).Index = 2
        InitializeNetshInterfacePortProxyDeletev6tov4Data(parentIndeX_)

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).DisplayName = "IPv6 to IPv6"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).Switch = "v6tov6"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).Index = 3
        InitializeNetshInterfacePortProxyDeletev6tov6Data(parentIndeX_)

        ' Help is the only entry with no initializer call, so its SubCommandsCollection is not
        ' sized here; it uses the bare switch "?" rather than the "/?" of the help items one level
        ' down.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).DisplayName = "Help"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).Switch = "?"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).Index = 4
        ' Of the five entries, only this help entry is flagged ExecuteOnDBLClick.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).ExecuteOnDBLClick = True

    End Function

#End Region


End Module
