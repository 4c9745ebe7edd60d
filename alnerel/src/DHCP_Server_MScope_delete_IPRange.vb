''' <summary>
''' Fills the five fields of the delete IP-range leaf, at Item(1) of the delete node under node 6:
''' server, multicast scope, start address, end address and help. It sets the count, allocates a
''' five-slot array, marks the list as a branch end that does not extract only the selected item,
''' and then sets each slot in turn. It needs the delete node at Item(1) to already hold at least
''' two children, because it indexes Item(1) there without creating it.
''' </summary>
Module DHCP_Server_MScope_delete_IPRange
    Public Function InitializeNetshDHCPServerMScopeDeleteIPRangeData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        ' With upper bound 4, the array allocated next has exactly five elements, 0 to 4, which
        ' matches this Count.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Count = 5
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item = New MyCommandItem(4) {}
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        ' Data is not limited to the selected item, in contrast to the True set at the add level,
        ' and IsEndOfBranch ends the tree here; -1 leaves every item unselected at the start.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.IsEndOfBranch = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.ParentName = "Netsh DHCP Server Mscope delete IPRange"
        ' Each block sets .Index to the same number as the slot it targets.
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0)
            .Index = 0
            .DisplayName = "Target server"
            .InputControlType = InputControlTypeEnum.TextBox
            ' Server group 9 and scope group 75 below are the same numbers used by the other three
            ' leaf builders, so they must change together.
            .SharedValuesGroupIndex = 9
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Positions 4 and 6 come before the iprange switch at 8, and the address and help
            ' fields at 9, 10 and 11 come after it.
            .SyntaxPosition = 4
        End With
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1)
            .Index = 1
            .DisplayName = "Target multicast scope"
            .SharedValuesGroupIndex = 75
            .InputControlType = InputControlTypeEnum.TextBox
            ' The scope and both addresses are required, and the server field is left without
            ' IsRequired.
            .IsRequired = True
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 6
        End With
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2)
            .Index = 2
            .DisplayName = "Start IP Address"
            .InputControlType = InputControlTypeEnum.TextBox
            .IsRequired = True
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 9
        End With
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3)
            .Index = 3
            .DisplayName = "End IP Address"
            .InputControlType = InputControlTypeEnum.TextBox
            .IsRequired = True
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 10
        End With
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4)
            .Index = 4
            .DisplayName = "Help"
            ' The help item carries a Switch value instead of an input control, runs on
            ' double-click, and is the only field in the list flagged with IsHelpItem.
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 11
        End With

    End Function
End Module
