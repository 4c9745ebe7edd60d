' Builds the two-entry Netsh Diagnostics Ping Host list at sub-item 0 of the ping node, which is
' sub-item 3 under sub-item 4 of Item(parentIndeX_) in NetCommandsVirtualListviewTrEE_. After
' sizing and flagging the list, it fills a required host-name or IP-address text entry and a Help
' entry, each created with New, and stores them in slots 0 and 1. The function has no Return
' statement.
Option Strict On
Option Explicit On
Module Diagnostics_Ping_Host

    Public Function InitializeNetshDiagnosticsPingHostData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        '--------------------------------------------------------------------------------------

        'Netsh Diagnostics Ping Host ...
        'Enter Index of Netsh Diagnostics Ping Host
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0).SubCommandsCollection.Count = 2
        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1)
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0).SubCommandsCollection.IsEndOfBranch = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0).SubCommandsCollection.ParentName = "Netsh Diagnostics Ping Host"

        'Host Name/IP Address ...
        'Enter Index of Host Name/IP Address
        Dim ping_h_cmd As New MyCommandItem
        ping_h_cmd.Index = 0
        ping_h_cmd.DisplayName = "Host Name/IP Address"
        ' This is the only entry in these ping lists marked IsRequired.
        ping_h_cmd.IsRequired = True
        ping_h_cmd.InputControlType = InputControlTypeEnum.TextBox
        ping_h_cmd.AutoQuote = True
        ping_h_cmd.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ping_h_cmd.SyntaxPosition = 5
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0) = ping_h_cmd

        'Help ...
        'Enter Index of Help 
        Dim ping_h_help_cmd As New MyCommandItem
        ping_h_help_cmd.Index = 1
        ping_h_help_cmd.DisplayName = "Help"
        ping_h_help_cmd.Switch = "/?"
        ping_h_help_cmd.ExecuteOnDBLClick = True
        ping_h_help_cmd.PermanentBgColor = globalHelpItemBackgroundColoR_
        ping_h_help_cmd.IsHelpItem = True
        ' Help sits at syntax position 6, one after the host entry at 5, matching the other ping
        ' lists.
        ping_h_help_cmd.SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1) = ping_h_help_cmd

    End Function
End Module
