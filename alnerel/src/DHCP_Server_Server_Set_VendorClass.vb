''' <summary>
''' Fills, in place, the tree node reached from the given parent entry through sub-collection slots
''' 2, 2, 8 and 14 with three items for the netsh dhcp server set vendorclass command. The items are
''' a target server, a name text box, and help. It mirrors the userclass module except for the slot
''' and ParentName. The node is resized and flagged first, then slots 0 to 2 are assigned by fixed
''' index with syntax positions 4, 7 and 8.
''' </summary>
Module DHCP_Server_Server_Set_VendorClass

    ' ***********************************************************************
    '  Module:  DHCP_Server_Server_Set_VendorClass
    '  Purpose: Initializes netsh dhcp server server set vendorclass command structure data
    ' ***********************************************************************
    Public Function InitializeNetshDHCPServerServerSetVendorClassData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        ' Count 3 pairs with ReDim upper bound 2 (slots 0 to 2); both numbers must change
        ' together.
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(14).SubCommandsCollection.Count = 3
        ' ReDim without Preserve wipes the node's earlier contents, so each call rebuilds the
        ' three items.
        ReDim Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(14).SubCommandsCollection.Item(2)
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(14).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(14).SubCommandsCollection.IsEndOfBranch = True
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(14).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        ' Labels the node as the parent of these items.
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(14).SubCommandsCollection.ParentName = "Netsh DHCP Server Set VendorClass"

        Dim aCollection As MyCommandItemCollection

        ' server
        Dim aCommand As New MyCommandItem
        aCommand.Index = 0
        aCommand.DisplayName = "Target server"
        aCommand.InputControlType = InputControlTypeEnum.TextBox
        ' Group 9 is the same group number as every target server item in these modules.
        aCommand.SharedValuesGroupIndex = 9
        aCommand.AutoQuote = True
        aCommand.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aCommand.SyntaxPosition = 4
        ' Slot 0 must match the hand-set Index 0.
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(14).SubCommandsCollection.Item(0) = aCommand

        ' Class Name
        Dim aCommand1 As New MyCommandItem
        aCommand1.Index = 1
        ' The display text is "Name" even though the source comment calls it Class Name;
        ' IsRequired is not set.
        aCommand1.DisplayName = "Name"
        aCommand1.InputControlType = InputControlTypeEnum.TextBox
        aCommand1.AutoQuote = True
        aCommand1.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' Position 7 comes right after the target server's fixed 4, and help takes 8.
        aCommand1.SyntaxPosition = 7
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(14).SubCommandsCollection.Item(1) = aCommand1

        ' Help
        Dim aHelpCmd As New MyCommandItem
        aHelpCmd.Index = 2
        aHelpCmd.DisplayName = "Help"
        ' "/?" is the help switch; ExecuteOnDBLClick lets a double click run it directly.
        aHelpCmd.Switch = "/?"
        aHelpCmd.ExecuteOnDBLClick = True
        aHelpCmd.PermanentBgColor = globalHelpItemBackgroundColoR_
        aHelpCmd.IsHelpItem = True
        aHelpCmd.SyntaxPosition = 8
        ' Slot 2 exists only because of the ReDim at the top of the function.
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(14).SubCommandsCollection.Item(2) = aHelpCmd

        InitializeNetshDHCPServerServerSetVendorClassData = aCollection
    End Function

End Module
