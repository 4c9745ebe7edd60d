''' <summary>
''' Builds the three fields of the DatabaseBackupInterval command inside a fixed node of
''' NetCommandsVirtualListviewTrEE_, reached through literal indexes rather than enum names. The
''' node's array is sized first, then slots 0 to 2 are filled in order, each from one reused local
''' that is configured and then stored. No Return statement runs, so the function yields Nothing and
''' callers read the tree instead.
''' </summary>
Module DHCP_Server_Server_Set_DatabaseBackupInterval
    ''' <summary>
    ''' Writes into the existing tree node at Item(2), Item(2), Item(8), Item(1) under the root
    ''' chosen by parentIndeX_. That path must already exist when this runs.
    ''' </summary>
    Public Function InitializeNetshDHCPServerServerSetDBBackupIntervalData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(1).SubCommandsCollection
            ' Count 3 matches ReDim .Item(2), which gives indices 0 to 2. A new field needs both
            ' raised together.
            .Count = 3
            ' ReDim without Preserve replaces the array, so running this again drops any fields
            ' stored earlier and leaves empty slots until the assignments below fill them.
            ReDim .Item(2)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 means no field starts selected.
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh DHCP Server Set DatabaseBackupInterval"
            Dim subCommandItem_ As New MyCommandItem
            With subCommandItem_
                .Index = 0
                .DisplayName = "Target server"
                .InputControlType = InputControlTypeEnum.TextBox
                ' Shares its value group with the target server fields of the other Set commands
                ' here, which use the same SVG_TARGET_SERVER group.
                .SharedValuesGroupIndex = NetcommandsShareValuesGroupNo.SVG_TARGET_SERVER
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 4
            End With
            ' Written through the full path, which reaches the same collection the outer With
            ' names; the slot number must match .Index.
            NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0) = subCommandItem_
            ' A fresh New before each field, so settings from the previous field do not carry into
            ' the next.
            subCommandItem_ = New MyCommandItem
            With subCommandItem_
                .Index = 1
                .DisplayName = "New Interval"
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                ' Positions 4, 7 and 8 put target server first, the required interval next and
                ' help last.
                .SyntaxPosition = 7
            End With
            NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1) = subCommandItem_
            subCommandItem_ = New MyCommandItem
            With subCommandItem_
                ' Help sets no InputControlType; it passes /? and runs on double click.
                .Index = 2
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 8
            End With
            NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2) = subCommandItem_
        End With 'NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(1)
    End Function
End Module
