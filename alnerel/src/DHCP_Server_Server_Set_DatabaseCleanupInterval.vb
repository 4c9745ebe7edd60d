''' <summary>
''' Builds the three fields of the DatabaseCleanupInterval command in the node at literal index 3 of
''' the same Set level, using the same pattern as the backup interval command: size the array, set
''' the node flags, then store target server, interval and help in slots 0 to 2. A single local is
''' reused and renewed before each field. The function has no Return, so it yields Nothing.
''' </summary>
Module DHCP_Server_Server_Set_DatabaseCleanupInterval
    ''' <summary>
    ''' Fills the node at Item(2), Item(2), Item(8), Item(3) under the root chosen by parentIndeX_.
    ''' The layout matches the backup interval command.
    ''' </summary>
    Public Function InitializeNetshDHCPServerServerSetDBCleanupIntervalData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(3).SubCommandsCollection
            ' Count 3 must agree with ReDim .Item(2), which gives slots 0 to 2.
            .Count = 3
            ' Without Preserve, ReDim throws away earlier items, so a second call rebuilds the
            ' node from empty slots.
            ReDim .Item(2)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 leaves the node with nothing selected at start.
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh DHCP Server Set DatabaseCleanupInterval"
            Dim subCommandItem_ As New MyCommandItem
            With subCommandItem_
                .Index = 0
                .DisplayName = "Target server"
                .InputControlType = InputControlTypeEnum.TextBox
                ' Joins the SVG_TARGET_SERVER group, which each of the other Set commands here
                ' also uses for its target server field.
                .SharedValuesGroupIndex = NetcommandsShareValuesGroupNo.SVG_TARGET_SERVER
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 4
            End With
            ' Assigned through the full tree path, which is the same collection as the outer With
            ' target.
            NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0) = subCommandItem_
            subCommandItem_ = New MyCommandItem
            With subCommandItem_
                .Index = 1
                .DisplayName = "New Interval"
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                ' The required interval takes position 7, after target server at 4 and before help
                ' at 8.
                .SyntaxPosition = 7
            End With
            NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(3).SubCommandsCollection.Item(1) = subCommandItem_
            subCommandItem_ = New MyCommandItem
            With subCommandItem_
                ' Help has no input control type or AutoQuote; it sends /? and runs on double
                ' click.
                .Index = 2
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 8
            End With
            ' Last store; with Count 3 covering slots 0 to 2, all three slots are now filled.
            NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(3).SubCommandsCollection.Item(2) = subCommandItem_
        End With 'NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(3)
    End Function
End Module
