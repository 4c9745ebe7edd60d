''' <summary>
''' Fills, in place, the tree node reached from the given parent entry through sub-collection slots
''' 2, 2, 8 and 13 with three items for the netsh dhcp server set userclass command. The items are a
''' target server, a class name text box, and help. The node's array is resized to three slots and
''' its flags are set before each slot is written by fixed index. Syntax positions run 4, 7, 8 in
''' slot order.
''' </summary>
Module DHCP_Server_Server_Set_UserClass

    ' ***********************************************************************
    '  Module:  DHCP_Server_Server_Set_UserClass
    '  Purpose: Initializes netsh dhcp server server set userclass command structure data
    ' ***********************************************************************
    Public Function InitializeNetshDHCPServerServerSetUserClassData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        ' Count 3 pairs with ReDim upper bound 2 (slots 0 to 2); adding an item requires raising
        ' both.
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(13).SubCommandsCollection.Count = 3
        ' A plain ReDim drops whatever the node held, so repeated calls rebuild rather than
        ' accumulate.
        ReDim Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(13).SubCommandsCollection.Item(2)
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(13).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(13).SubCommandsCollection.IsEndOfBranch = True
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(13).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        ' Labels the node as the parent of the three items.
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(13).SubCommandsCollection.ParentName = "Netsh DHCP Server Set UserClass"

        Dim aCollection As MyCommandItemCollection

        ' server
        Dim aCommand As New MyCommandItem
        aCommand.Index = 0
        aCommand.DisplayName = "Target server"
        aCommand.InputControlType = InputControlTypeEnum.TextBox
        ' Group 9 matches the target server items in the other command modules shown.
        aCommand.SharedValuesGroupIndex = 9
        aCommand.AutoQuote = True
        aCommand.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aCommand.SyntaxPosition = 4
        ' The slot number is written by hand and must equal the Index assigned above.
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(13).SubCommandsCollection.Item(0) = aCommand

        ' Name
        Dim aCommand1 As New MyCommandItem
        aCommand1.Index = 1
        ' The name item sets no IsRequired flag, so it keeps whatever default the type has.
        aCommand1.DisplayName = "Name"
        aCommand1.InputControlType = InputControlTypeEnum.TextBox
        aCommand1.AutoQuote = True
        aCommand1.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' Position 7 follows the target server's 4, and help follows at 8.
        aCommand1.SyntaxPosition = 7
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(13).SubCommandsCollection.Item(1) = aCommand1

        ' Help
        Dim aHelpCmd As New MyCommandItem
        aHelpCmd.Index = 2
        aHelpCmd.DisplayName = "Help"
        ' "/?" is the switch emitted for help; ExecuteOnDBLClick lets a double click run it.
        aHelpCmd.Switch = "/?"
        aHelpCmd.ExecuteOnDBLClick = True
        aHelpCmd.PermanentBgColor = globalHelpItemBackgroundColoR_
        aHelpCmd.IsHelpItem = True
        aHelpCmd.SyntaxPosition = 8
        ' The final slot, 2, is valid only because of the ReDim at the top.
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(13).SubCommandsCollection.Item(2) = aHelpCmd

        InitializeNetshDHCPServerServerSetUserClassData = aCollection
    End Function

End Module
