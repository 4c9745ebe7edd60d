' Fills the five-entry Netsh Diagnostics Connect list in the shared
' NetCommandsVirtualListviewTrEE_ tree. The list sits at sub-item 0 of sub-item 4 of
' Item(parentIndeX_). The list is sized and given its list-wide settings first, then each slot's
' fields are written in slot order. After slot 1 is filled,
' InitializeNetshDiagnosticsConnectIPHostData is called with the same parent index. All work is
' done by writing into the tree, and the function has no Return statement.
Option Strict On
Option Explicit On
Module Diagnostics_Connect

    ''' <summary>
    ''' parentIndeX_ picks the top-level node. Item(parentIndeX_), its sub-item 4 and that node's
    ''' sub-item 0 must already be allocated, or the array indexing throws before anything is
    ''' written.
    ''' </summary>
    Public Function InitializeNetshDiagnosticsConnectData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        '--------------------------------------------------------------------------------------

        'Netsh Diagnostics Connect ...
        'Enter Index of Netsh Diagnostics Connect
        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4)
        ' The ReDim just above replaced the Item array with five fresh entries, indices 0 to 4,
        ' and discarded any earlier contents, so Count is set to the matching 5. The two must
        ' change together if an entry is added or removed.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Count = 5
        ' This flag is True here, unlike the Netsh Diagnostics Ping lists in the other modules,
        ' which set it False and also set IsEndOfBranch.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.ExtractDataOfSelectedItemOnly = True
        ' -1 lies outside the valid slot range 0 to 4, so it matches no entry after
        ' initialisation.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.ParentName = "Netsh Diagnostics Connect"

        'Internet Explorer's Proxy ...
        'Enter Index of Internet Explorer's Proxy
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).DisplayName = "IE proxy"
        ' Only slots 0 and 1 set FullName; slots 2 to 4 keep the default value left by the ReDim.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).FullName = "Internet Explorer's Proxy"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).Switch = "ieproxy"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SyntaxPosition = 4
        ' Index mirrors the slot position in the array, 0 here, and every entry in this list keeps
        ' that match.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).Index = 0
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).ExecuteOnDBLClick = True
        ' Slot 0, like slots 2, 3 and 4, is marked as a leaf that runs on double-click; slot 1
        ' sets neither flag and keeps the defaults.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).IsLeaf = True

        'Internet Protocol Host ...
        'Enter Index of Internet Protocol Host
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).DisplayName = "IP host"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).FullName = "Internet Protocol Host"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).Switch = "iphost"
        ' SyntaxPosition is 5 for this entry, while its four siblings use 4.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SyntaxPosition = 5
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).Index = 1
        ' This call must stay after the ReDim above, because that ReDim throws away anything
        ' written into this array's entries before it runs.
        InitializeNetshDiagnosticsConnectIPHostData(parentIndeX_)

        'Mail server ...
        'Enter Index of Mail server
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).DisplayName = "Mail server"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).Switch = "mail"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SyntaxPosition = 4
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).Index = 2
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).ExecuteOnDBLClick = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).IsLeaf = True

        'News server ...
        'Enter Index of News server
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).DisplayName = "News server"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).Switch = "news"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).SyntaxPosition = 4
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).Index = 3
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).ExecuteOnDBLClick = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).IsLeaf = True

        'Help ...
        'Enter Index of Help 
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4).DisplayName = "Help"
        ' The Help switch here is "?", whereas the ping lists in the other modules use "/?".
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4).Switch = "?"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4).SyntaxPosition = 4
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4).Index = 4
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4).ExecuteOnDBLClick = True
        ' With this line, all five slots created by the ReDim have been filled.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4).IsLeaf = True
    End Function
End Module
