' Builds the two-entry Netsh Diagnostics Ping Gateway list at sub-item 4 of the ping node, which
' is sub-item 3 under sub-item 4 of Item(parentIndeX_) in NetCommandsVirtualListviewTrEE_. The
' list's size and flags are set first. Then two entries, an Adapter text box and Help, are built
' in local MyCommandItem variables and assigned into slots 0 and 1. The result lives in the shared
' tree, and no value is returned explicitly.
Option Strict On
Option Explicit On
Module Diagnostics_Ping_Gateway

    Public Function InitializeNetshDiagnosticsPingGatewayData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        '--------------------------------------------------------------------------------------

        'Netsh Diagnostics Ping Gateway ...
        'Enter Index of Netsh Diagnostics Ping Gateway
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(4).SubCommandsCollection.Count = 2
        ' The upper bound 1 gives two slots, which matches Count 2 on the line above.
        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1)
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(4).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(4).SubCommandsCollection.IsEndOfBranch = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(4).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(4).SubCommandsCollection.ParentName = "Netsh Diagnostics Ping Gateway"

        'Adapter ...
        'Enter Index of Adapter
        Dim ping_g_cmd As MyCommandItem = Nothing
        ' Each entry's Index is set to the slot it is stored in, 0 here and 1 for Help.
        ping_g_cmd.Index = 0
        ping_g_cmd.DisplayName = "Adapter"
        ping_g_cmd.InputControlType = InputControlTypeEnum.TextBox
        ping_g_cmd.BrowseDialogType = BrowseDialogTypeStruct.NicName
        ping_g_cmd.AutoQuote = True
        ping_g_cmd.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ping_g_cmd.SyntaxPosition = 5
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0) = ping_g_cmd

        'Help ...
        'Enter Index of Help 
        Dim ping_g_help_cmd As MyCommandItem = Nothing
        ping_g_help_cmd.Index = 1
        ping_g_help_cmd.DisplayName = "Help"
        ping_g_help_cmd.Switch = "/?"
        ping_g_help_cmd.ExecuteOnDBLClick = True
        ' Help items take the help background colour and IsHelpItem, and run on double-click with
        ' the "/?" switch.
        ping_g_help_cmd.PermanentBgColor = globalHelpItemBackgroundColoR_
        ping_g_help_cmd.IsHelpItem = True
        ping_g_help_cmd.SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1) = ping_g_help_cmd

    End Function
End Module
