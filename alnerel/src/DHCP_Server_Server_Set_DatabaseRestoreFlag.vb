''' <summary>
''' Builds the three entries of a netsh DHCP server setting in NetCommandsVirtualListviewTrEE_. Each
''' assignment and With block re-resolves ParentIndeX_, DHCP, Server, Set and DatabaseRestoreFlag.
''' After the count, item array and node flags are set, slots 0 to 2 receive the target server, a
''' required two-choice combo box, and help.
''' </summary>
Module DHCP_Server_Server_Set_DatabaseRestoreFlag


    ''' <summary>
    ''' Fills the DatabaseRestoreFlag node under the entry at ParentIndeX_. The intermediate DHCP,
    ''' Server and Set levels must already exist. Always returns Nothing, so the result is read
    ''' from NetCommandsVirtualListviewTrEE_.
    ''' </summary>
    Public Function InitializeNetshDHCPServerServerSetDatabaseRestoreFlagData(ByVal ParentIndeX_ As Integer) As MyCommandItemCollection
        ' New MyCommandItem(2) {} next yields three slots, 0 to 2, which is the count here; keep
        ' both in step.
        NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DatabaseRestoreFlag).SubCommandsCollection.Count = 3
        ' Assigning a fresh array drops items from any earlier call.
        NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DatabaseRestoreFlag).SubCommandsCollection.Item = New MyCommandItem(2) {}
        NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DatabaseRestoreFlag).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DatabaseRestoreFlag).SubCommandsCollection.IsEndOfBranch = True
        ' -1 is outside 0 to 2, so no item is selected at the start.
        NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DatabaseRestoreFlag).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DatabaseRestoreFlag).SubCommandsCollection.ParentName = "Netsh DHCP Server Set DatabaseRestoreFlag"


        ' Each slot gets a new item before the With block fills its fields.
        NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DatabaseRestoreFlag).SubCommandsCollection.Item(0) = New MyCommandItem()
        With NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DatabaseRestoreFlag).SubCommandsCollection.Item(0)
            .Index = 0
            .DisplayName = "Target server"
            .InputControlType = InputControlTypeEnum.TextBox
            ' The only shared-values item here, in the same target-server group as item 0 of the
            ' other Set nodes in this document.
            .SharedValuesGroupIndex = NetcommandsShareValuesGroupNo.SVG_TARGET_SERVER
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Positions run 4, 7, 8 across the three items, leaving 5 and 6 unused in this node.
            .SyntaxPosition = 4
        End With

        NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DatabaseRestoreFlag).SubCommandsCollection.Item(1) = New MyCommandItem()
        With NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DatabaseRestoreFlag).SubCommandsCollection.Item(1)
            .Index = 1
            .DisplayName = "Flag Setting"
            .InputControlType = InputControlTypeEnum.ComboBox
            ' The combo is required, unlike Target server.
            .IsRequired = True
            .AutoQuote = True
            ' Upper bound 1 gives two entries, 0 and 1, matching the Count of 2 on the next line.
            .ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
            .ComboBoxItems.Count = 2
            .ComboBoxItems.Item(0).DisplayName = "Reset"
            ' Choosing "Reset" keeps the Switch "0" and "Set" keeps "1"; the label and the stored
            ' value are separate fields.
            .ComboBoxItems.Item(0).Switch = "0"
            .ComboBoxItems.Item(1).DisplayName = "Set"
            .ComboBoxItems.Item(1).Switch = "1"
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With

        NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DatabaseRestoreFlag).SubCommandsCollection.Item(2) = New MyCommandItem()
        With NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DatabaseRestoreFlag).SubCommandsCollection.Item(2)
            .Index = 2
            .DisplayName = "Help"
            ' Help has the fixed "/?" switch and sets no InputControlType or AutoQuote.
            .Switch = "/?"
            ' It runs on double click, the only item in this node with that flag.
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 8
        End With

        Return Nothing
    End Function

End Module
