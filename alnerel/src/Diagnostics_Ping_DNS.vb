' Builds the two-entry Netsh Diagnostics Ping DNS list at sub-item 3 of the ping node, which is
' sub-item 3 under sub-item 4 of Item(parentIndeX_) in NetCommandsVirtualListviewTrEE_. The list
' is sized and its list-wide flags are set. Next, an Adapter entry and a Help entry are filled in
' local MyCommandItem variables and placed in slots 0 and 1. The function acts only through the
' shared tree and has no Return statement.
Option Strict On
Option Explicit On
Module Diagnostics_Ping_DNS

    Public Function InitializeNetshDiagnosticsPingDNSData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        '--------------------------------------------------------------------------------------

        'Netsh Diagnostics Ping DNS ...
        'Enter Index of Netsh Diagnostics Ping DNS
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(3).SubCommandsCollection.Count = 2
        ' This ReDim replaces the Item array with fresh entries, so anything stored in this list
        ' earlier is lost. The entries are filled only after it runs.
        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(3).SubCommandsCollection.Item(1)
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(3).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(3).SubCommandsCollection.IsEndOfBranch = True
        ' -1 falls outside slots 0 and 1, so no entry is marked current.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(3).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(3).SubCommandsCollection.ParentName = "Netsh Diagnostics Ping DNS"

        'Adapter ...
        'Enter Index of Adapter
        Dim ping_ds_cmd As MyCommandItem = Nothing
        ping_ds_cmd.Index = 0
        ping_ds_cmd.DisplayName = "Adapter"
        ping_ds_cmd.InputControlType = InputControlTypeEnum.TextBox
        ' The NIC-name browse dialog and auto-quoting are shared with the other Adapter entries;
        ' syntax position 5 places it before Help at 6.
        ping_ds_cmd.BrowseDialogType = BrowseDialogTypeStruct.NicName
        ping_ds_cmd.AutoQuote = True
        ping_ds_cmd.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ping_ds_cmd.SyntaxPosition = 5
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0) = ping_ds_cmd

        'Help ...
        'Enter Index of Help 
        Dim ping_ds_help_cmd As MyCommandItem = Nothing
        ping_ds_help_cmd.Index = 1
        ping_ds_help_cmd.DisplayName = "Help"
        ping_ds_help_cmd.Switch = "/?"
        ping_ds_help_cmd.ExecuteOnDBLClick = True
        ping_ds_help_cmd.PermanentBgColor = globalHelpItemBackgroundColoR_
        ping_ds_help_cmd.IsHelpItem = True
        ping_ds_help_cmd.SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(3).SubCommandsCollection.Item(1) = ping_ds_help_cmd

    End Function
End Module
