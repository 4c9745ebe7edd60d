''' <summary>
''' Fills the five fields of the add IP-range leaf: target server, target multicast scope, start
''' address, end address and help. It sets the child count, allocates a matching array, flags the
''' list as a branch end where data is not limited to a selected item, and then fills each slot in
''' order. It writes to Item(1) under the add node, which the add-level builder creates and names
''' before calling this function.
''' </summary>
Module DHCP_Server_MScope_add_IPRange
    Public Function InitializeNetshDHCPServerMScopeAddIPRangeData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        ' MyCommandItem(4) below gives slots 0 to 4, which is five items, so it agrees with this
        ' Count; the two values must change together.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Count = 5
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item = New MyCommandItem(4) {}
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        ' False here, in contrast to True one level up, and IsEndOfBranch marks this list as the
        ' last level; -1 starts the list with no selection.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.IsEndOfBranch = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        ' This is the only line that tells this list apart from the exclude-range list, whose
        ' fields are otherwise identical apart from the help switch.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.ParentName = "Netsh DHCP Server Mscope Add IPRange"
        ' .Index is set to match the array slot used in each With target, so the two must stay
        ' equal when fields are reordered.
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0)
            .Index = 0
            .DisplayName = "Target server"
            .InputControlType = InputControlTypeEnum.TextBox
            ' Group 9 matches the server field in the exclude-range and delete builders, and group
            ' 75 below matches their scope fields, so change these numbers in all four files at
            ' once.
            .SharedValuesGroupIndex = 9
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' The positions 4, 6, 9, 10, 11 place the server and scope before the iprange switch
            ' at 8 and the addresses and help after it.
            .SyntaxPosition = 4
        End With
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1)
            .Index = 1
            .DisplayName = "Target multicast scope"
            .SharedValuesGroupIndex = 75
            .InputControlType = InputControlTypeEnum.TextBox
            ' Required, like the start and end addresses; the server field has no IsRequired
            ' setting.
            .IsRequired = True
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 6
        End With
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2)
            .Index = 2
            .DisplayName = "Start IP Address"
            .InputControlType = InputControlTypeEnum.TextBox
            .IsRequired = True
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 9
        End With
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3)
            .Index = 3
            .DisplayName = "End IP Address"
            .InputControlType = InputControlTypeEnum.TextBox
            .IsRequired = True
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 10
        End With
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4)
            .Index = 4
            .DisplayName = "Help"
            ' Unlike the other fields, the help item carries a Switch value and no input control
            ' type, is run by double-click, and takes the help background color.
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 11
        End With

    End Function
End Module
