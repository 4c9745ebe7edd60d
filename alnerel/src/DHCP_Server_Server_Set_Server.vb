''' <summary>
''' Fills, in place, the tree node reached from the given parent entry through sub-collection slots
''' 2, 2, 8 and 12 with the two items of the netsh dhcp server set server command. The items are a
''' target server text box and a help item. The node's array is reallocated first, then its flags
''' are set, then slots 0 and 1 are assigned by fixed index.
''' </summary>
Module DHCP_Server_Server_Set_Server

    ' ***********************************************************************
    '  Module:  DHCP_Server_Server_Set_Server
    '  Purpose: Initializes netsh dhcp server server set server command structure data
    ' ***********************************************************************
    Public Function InitializeNetshDHCPServerServerSetServerData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        ' Count 2 matches the ReDim upper bound 1 below, giving slots 0 and 1; they must change
        ' together.
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(12).SubCommandsCollection.Count = 2
        ' A plain ReDim clears any earlier contents of the node, so a repeated call starts from an
        ' empty pair of slots.
        ReDim Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(12).SubCommandsCollection.Item(1)
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(12).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(12).SubCommandsCollection.IsEndOfBranch = True
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(12).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        ' Names this node as the parent of the two items placed in it.
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(12).SubCommandsCollection.ParentName = "Netsh DHCP Server Set Server"

        Dim aCollection As MyCommandItemCollection

        ' server
        Dim aCommand As New MyCommandItem
        aCommand.Index = 0
        aCommand.DisplayName = "Target server"
        aCommand.InputControlType = InputControlTypeEnum.TextBox
        ' Group 9 is the target server group number used in every module here.
        aCommand.SharedValuesGroupIndex = 9
        aCommand.AutoQuote = True
        aCommand.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aCommand.SyntaxPosition = 4
        ' Slot 0 must match Index 0 set above, because both are written by hand.
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(12).SubCommandsCollection.Item(0) = aCommand

        ' Help
        Dim aHelpCmd As New MyCommandItem
        aHelpCmd.Index = 1
        aHelpCmd.DisplayName = "Help"
        aHelpCmd.Switch = "/?"
        aHelpCmd.ExecuteOnDBLClick = True
        aHelpCmd.PermanentBgColor = globalHelpItemBackgroundColoR_
        aHelpCmd.IsHelpItem = True
        ' With no other arguments, help takes position 7, the first position after the target
        ' server's fixed 4.
        aHelpCmd.SyntaxPosition = 7
        ' Writing slot 1 depends on the ReDim above having made two slots; a higher slot would be
        ' out of range.
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(12).SubCommandsCollection.Item(1) = aHelpCmd

        InitializeNetshDHCPServerServerSetServerData = aCollection
    End Function

End Module
