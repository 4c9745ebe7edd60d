' Builds the two-entry Netsh Diagnostics Ping IP list at sub-item 6 of the ping node, which is
' sub-item 3 under sub-item 4 of Item(parentIndeX_) in NetCommandsVirtualListviewTrEE_. The list
' is sized and flagged first. Then an Adapter entry and a Help entry are set up in local
' MyCommandItem variables and written to slots 0 and 1. The function changes only the shared tree
' and has no Return statement.
Option Strict On
Option Explicit On
Module Diagnostics_Ping_IP

    Public Function InitializeNetshDiagnosticsPingIPData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        '--------------------------------------------------------------------------------------

        'Netsh Diagnostics Ping IP ...
        'Enter Index of Netsh Diagnostics Ping IP
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(6).SubCommandsCollection.Count = 2
        ' This ReDim gives two fresh slots, 0 and 1, matching Count 2, and drops any entries
        ' stored earlier.
        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1)
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(6).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        ' As in the other ping lists, this list ends its branch and does not limit extraction to
        ' the selected item.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(6).SubCommandsCollection.IsEndOfBranch = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(6).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(6).SubCommandsCollection.ParentName = "Netsh Diagnostics Ping IP"

        'Adapter ...
        'Enter Index of Adapter
        Dim ping_ip_cmd As MyCommandItem = Nothing
        ping_ip_cmd.Index = 0
        ping_ip_cmd.DisplayName = "Adapter"
        ping_ip_cmd.InputControlType = InputControlTypeEnum.TextBox
        ' The Adapter entry offers a NIC-name browse dialog and auto-quotes its text; it sits at
        ' syntax position 5, before Help at 6.
        ping_ip_cmd.BrowseDialogType = BrowseDialogTypeStruct.NicName
        ping_ip_cmd.AutoQuote = True
        ping_ip_cmd.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ping_ip_cmd.SyntaxPosition = 5
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0) = ping_ip_cmd

        'Help ...
        'Enter Index of Help 
        Dim ping_ip_help_cmd As MyCommandItem = Nothing
        ping_ip_help_cmd.Index = 1
        ping_ip_help_cmd.DisplayName = "Help"
        ping_ip_help_cmd.Switch = "/?"
        ping_ip_help_cmd.ExecuteOnDBLClick = True
        ping_ip_help_cmd.PermanentBgColor = globalHelpItemBackgroundColoR_
        ping_ip_help_cmd.IsHelpItem = True
        ping_ip_help_cmd.SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1) = ping_ip_help_cmd

    End Function
End Module
