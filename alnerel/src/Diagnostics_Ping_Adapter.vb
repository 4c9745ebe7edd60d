' Builds the two-entry Netsh Diagnostics Ping Adapter list in the shared
' NetCommandsVirtualListviewTrEE_ tree. The list sits at sub-item 1 of the ping node, which is
' sub-item 3 under sub-item 4 of Item(parentIndeX_). The list is sized and flagged first. Then an
' Adapter entry and a Help entry are each built in a local MyCommandItem and assigned into slots 0
' and 1. The function only writes into the tree and has no Return statement.
Option Strict On
Option Explicit On
Module Diagnostics_Ping_Adapter

    Public Function InitializeNetshDiagnosticsPingAdapterData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        '--------------------------------------------------------------------------------------

        'Netsh Diagnostics Ping Adapter ...
        'Enter Index of Netsh Diagnostics Ping Adapter
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(1).SubCommandsCollection.Count = 2
        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1)
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(1).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        ' This list is marked as the end of its branch, and unlike the Connect list it does not
        ' limit extraction to the selected item.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(1).SubCommandsCollection.IsEndOfBranch = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(1).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(1).SubCommandsCollection.ParentName = "Netsh Diagnostics Ping Adapter"

        'Adapter ...
        'Enter Index of Adapter
        Dim ping_a_cmd As MyCommandItem = Nothing
        ' The Adapter entry takes auto-quoted text from a text box and offers a NIC-name browse
        ' dialog. It sits at syntax position 5, one before Help at 6.
        ping_a_cmd.Index = 0
        ping_a_cmd.DisplayName = "Adapter"
        ping_a_cmd.InputControlType = InputControlTypeEnum.TextBox
        ping_a_cmd.AutoQuote = True
        ping_a_cmd.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ping_a_cmd.BrowseDialogType = BrowseDialogTypeStruct.NicName
        ping_a_cmd.SyntaxPosition = 5
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0) = ping_a_cmd

        'Help ...
        'Enter Index of Help 
        Dim ping_a_help_cmd As MyCommandItem = Nothing
        ping_a_help_cmd.Index = 1
        ping_a_help_cmd.DisplayName = "Help"
        ping_a_help_cmd.Switch = "/?"
        ping_a_help_cmd.ExecuteOnDBLClick = True
        ping_a_help_cmd.PermanentBgColor = globalHelpItemBackgroundColoR_
        ping_a_help_cmd.IsHelpItem = True
        ping_a_help_cmd.SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1) = ping_a_help_cmd

    End Function
End Module
