' Builds the two-entry Netsh Diagnostics Ping DHCP list at sub-item 2 of the ping node, which is
' sub-item 3 under sub-item 4 of Item(parentIndeX_) in NetCommandsVirtualListviewTrEE_. The list's
' size and flags are set first. Then an Adapter text entry and a Help entry are assembled in local
' MyCommandItem variables and stored into slots 0 and 1. All effects are on the shared tree, and
' the function returns nothing explicitly.
Option Strict On
Option Explicit On
Module Diagnostics_Ping_DHCP

    Public Function InitializeNetshDiagnosticsPingDHCPData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        '--------------------------------------------------------------------------------------

        'Netsh Diagnostics Ping DHCP ...
        'Enter Index of Netsh Diagnostics Ping DHCP
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(2).SubCommandsCollection.Count = 2
        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1)
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(2).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        ' The end-of-branch flag and the False extraction flag match the other ping lists, and
        ' differ from the Connect list, which sets extraction True.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(2).SubCommandsCollection.IsEndOfBranch = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(2).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(2).SubCommandsCollection.ParentName = "Netsh Diagnostics Ping DHCP"

        'Adapter ...
        'Enter Index of Adapter
        Dim ping_d_cmd As MyCommandItem = Nothing
        ' Index 0 equals the slot this entry is stored in. The Help entry uses 1 for the same
        ' reason.
        ping_d_cmd.Index = 0
        ping_d_cmd.DisplayName = "Adapter"
        ping_d_cmd.InputControlType = InputControlTypeEnum.TextBox
        ping_d_cmd.BrowseDialogType = BrowseDialogTypeStruct.NicName
        ping_d_cmd.AutoQuote = True
        ping_d_cmd.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ping_d_cmd.SyntaxPosition = 5
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0) = ping_d_cmd

        'Help ...
        'Enter Index of Help 
        Dim ping_d_help_cmd As MyCommandItem = Nothing
        ping_d_help_cmd.Index = 1
        ping_d_help_cmd.DisplayName = "Help"
        ping_d_help_cmd.Switch = "/?"
        ping_d_help_cmd.ExecuteOnDBLClick = True
        ' The Help entry differs from the Adapter entry by running on double-click, carrying the
        ' "/?" switch and using the help background colour instead of the group colour.
        ping_d_help_cmd.PermanentBgColor = globalHelpItemBackgroundColoR_
        ping_d_help_cmd.IsHelpItem = True
        ping_d_help_cmd.SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1) = ping_d_help_cmd

    End Function
End Module
