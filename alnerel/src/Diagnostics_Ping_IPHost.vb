' Builds the two-entry Netsh Diagnostics Ping IPHost list at sub-item 7 of the ping node, which is
' sub-item 3 under sub-item 4 of Item(parentIndeX_) in NetCommandsVirtualListviewTrEE_. The list's
' size and flags are set. Next, a Node text entry and a Help entry are created with New, filled,
' and assigned into slots 0 and 1. Its only effect is on the shared tree, since it returns nothing
' explicitly.
Option Strict On
Option Explicit On
Module Diagnostics_Ping_IPHost

    Public Function InitializeNetshDiagnosticsPingIPHostData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        '--------------------------------------------------------------------------------------

        'Netsh Diagnostics Ping IPHost ...
        'Enter Index of Netsh Diagnostics Ping IPHost
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(7).SubCommandsCollection.Count = 2
        ' The upper bound 1 yields slots 0 and 1, which agrees with Count 2 above.
        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(7).SubCommandsCollection.Item(1)
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(7).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(7).SubCommandsCollection.IsEndOfBranch = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(7).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(7).SubCommandsCollection.ParentName = "Netsh Diagnostics Ping IPHost"

        'Node ...
        'Enter Index of Node
        Dim ping_iph_cmd As New MyCommandItem
        ping_iph_cmd.Index = 0
        ping_iph_cmd.DisplayName = "Node"
        ping_iph_cmd.InputControlType = InputControlTypeEnum.TextBox
        ping_iph_cmd.AutoQuote = True
        ping_iph_cmd.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ping_iph_cmd.SyntaxPosition = 5
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0) = ping_iph_cmd

        'Help ...
        'Enter Index of Help 
        Dim ping_iph_help_cmd As New MyCommandItem
        ' Index 1 matches the slot the Help entry is stored in below.
        ping_iph_help_cmd.Index = 1
        ping_iph_help_cmd.DisplayName = "Help"
        ping_iph_help_cmd.Switch = "/?"
        ping_iph_help_cmd.ExecuteOnDBLClick = True
        ping_iph_help_cmd.PermanentBgColor = globalHelpItemBackgroundColoR_
        ping_iph_help_cmd.IsHelpItem = True
        ping_iph_help_cmd.SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(7).SubCommandsCollection.Item(1) = ping_iph_help_cmd

    End Function
End Module
