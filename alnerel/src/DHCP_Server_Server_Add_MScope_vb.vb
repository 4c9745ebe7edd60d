''' <summary>
''' Builds the parameter list for the Netsh DHCP Server Add MScope command in the global
''' NetCommandsVirtualListviewTrEE_ tree. The target node is reached from parentIndeX_ through
''' sub-command indexes 2, 2, 0 and 1, the sibling of the node filled by the Add Class initializer.
''' The node settings are written first, then a five-slot item array is created and filled slot by
''' slot in With blocks.
''' </summary>
Module DHCP_Server_Server_Add_MScope_vb
    Public Function InitializeNetshDHCPServerServerAddMScopeData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        ' Count matches the array created below. New MyCommandItem(4) has upper bound 4, so slots
        ' 0 to 4 hold five items.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection _
            .Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Count = 5

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection _
            .Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection _
            .ExtractDataOfSelectedItemOnly = False
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection _
            .Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection _
            .IsEndOfBranch = True
        ' -1 is outside the 0 to 4 item range, so no item starts selected.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection _
            .Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection _
            .CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection _
            .Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection _
            .ParentName = "Netsh DHCP Server Add MScope"

        ' This replaces any array already at this node. The With blocks below write into it, so
        ' this step must come first.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection _
            .Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection _
            .Item = New MyCommandItem(4) {}

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection _
            .Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0)
            .Index = 0
            .DisplayName = "Target server"
            .InputControlType = InputControlTypeEnum.TextBox
            ' This is the same group index as the Target server item of the Add Class node.
            .SharedValuesGroupIndex = 9
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 4
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection _
            .Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1)
            .Index = 1
            .DisplayName = "multicast scope Name"
            .InputControlType = InputControlTypeEnum.TextBox
            ' Only the scope name is marked required; the comment, Time To Live, Target server and
            ' Help items are not.
            .IsRequired = True
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection _
            .Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2)
            .Index = 2
            .DisplayName = "multicast scope Comment"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 8
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection _
            .Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3)
            .Index = 3
            .DisplayName = "Time To Live"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' SyntaxPosition keeps rising with the slot: 4, then 7 to 10, with 5 and 6 unused
            ' here.
            .SyntaxPosition = 9
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection _
            .Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4)
            .Index = 4
            .DisplayName = "Help"
            ' Help is the last slot. It is flagged to run on double click and is drawn with the
            ' help background color instead of the group-1 color.
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .IsHelpItem = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .SyntaxPosition = 10
        End With
    End Function
End Module
