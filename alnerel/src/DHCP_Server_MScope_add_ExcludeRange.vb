''' <summary>
''' Fills the five fields of the add exclude-range leaf: target server, target multicast scope,
''' start address, end address and a help entry. It sizes the node's child list, marks the list as a
''' branch end that does not limit data to a selected item, and then configures each slot in turn
''' through With blocks on one global tree path. The add-level builder calls it after creating
''' Item(0) under node 6's Item(0), so that node must already exist when this runs.
''' </summary>
Module DHCP_Server_MScope_add_ExcludeRange
    Public Function InitializeNetshDHCPServerMScopeAddExcludeRangeData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        ' Count is set before the array is created, and the two must agree: MyCommandItem(4) gives
        ' indices 0 through 4, which is five slots for a Count of 5, so adding a field means
        ' raising both values.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Count = 5
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item = New MyCommandItem(4) {}
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        ' IsEndOfBranch stops descent at this list, and unlike the level above,
        ' ExtractDataOfSelectedItemOnly is False, so the flag does not single out one item; -1
        ' leaves nothing selected at the start.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.IsEndOfBranch = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.ParentName = "Netsh DHCP Server Mscope Add ExcludeRange"
        ' Each .Index repeats the slot number the With block writes into, so moving a field to
        ' another slot means updating both.
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0)
            .Index = 0
            .DisplayName = "Target server"
            .InputControlType = InputControlTypeEnum.TextBox
            ' Group index 9 is also given to the target-server field in the other three leaf
            ' builders, so changing it in this file alone breaks that match.
            .SharedValuesGroupIndex = 9
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Across the five fields the SyntaxPosition values rise 4, 6, 9, 10, 11, leaving 8 for
            ' the excluderange switch that the add level sets.
            .SyntaxPosition = 4
        End With
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1)
            .Index = 1
            .DisplayName = "Target multicast scope"
            ' Group 75 is shared in the same way by the scope field of every leaf builder.
            .SharedValuesGroupIndex = 75
            .InputControlType = InputControlTypeEnum.TextBox
            ' Scope, start address and end address are marked required, while the server field
            ' leaves IsRequired at its default.
            .IsRequired = True
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 6
        End With
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2)
            .Index = 2
            .DisplayName = "Start IP Address"
            .InputControlType = InputControlTypeEnum.TextBox
            .IsRequired = True
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 9
        End With
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3)
            .Index = 3
            .DisplayName = "End IP Address"
            .InputControlType = InputControlTypeEnum.TextBox
            .IsRequired = True
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 10
        End With
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4)
            .Index = 4
            .DisplayName = "Help"
            ' The help item has no input control type, runs on double-click, and uses the help
            ' background color instead of group 1's color.
            .Switch = "?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 11
        End With

    End Function
End Module
