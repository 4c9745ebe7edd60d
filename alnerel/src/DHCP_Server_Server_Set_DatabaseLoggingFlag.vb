''' <summary>
''' Fills a collection that already sits deep inside the global NetCommandsVirtualListviewTrEE_
''' under the given parent, working on it in place instead of building a new one to return. It sizes
''' that collection for three items. It then writes a target-server box, a required Reset/Set combo
''' box and a Help switch into fixed slots with fixed syntax positions.
''' </summary>
Module DHCP_Server_Server_Set_DatabaseLoggingFlag
    ''' <summary>
    ''' parentIndeX_ picks the top-level tree entry, and the path below it (items 2, 2, 8 and 4)
    ''' must already exist or the indexing fails before anything is written.
    ''' </summary>
    Public Function InitializeNetshDHCPServerServerSetDBLoggingFlagData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection
            .Count = 3
            ' ReDim without Preserve replaces the item array with three empty slots and drops
            ' anything stored there before, and Count 3 matches that length.
            ReDim .Item(2)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh DHCP Server Set DatabaseLoggingFlag"
            Dim subCommandItem_ As New MyCommandItem
            With subCommandItem_
                .Index = 0
                .DisplayName = "Target server"
                .InputControlType = InputControlTypeEnum.TextBox
                .SharedValuesGroupIndex = NetcommandsShareValuesGroupNo.SVG_TARGET_SERVER
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 4
            End With
            NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0) = subCommandItem_
            subCommandItem_ = New MyCommandItem
            With subCommandItem_
                .Index = 1
                .DisplayName = "Flag Setting"
                .InputControlType = InputControlTypeEnum.ComboBox
                .IsRequired = True
                .AutoQuote = True
                ' The combo list is sized by hand: a last index of 1 gives two entries, and Count
                ' is set to 2 to match.
                ReDim .ComboBoxItems.Item(1)
                .ComboBoxItems.Count = 2
                .ComboBoxItems.Item(0).DisplayName = "Reset"
                .ComboBoxItems.Item(0).Switch = "0"
                .ComboBoxItems.Item(1).DisplayName = "Set"
                .ComboBoxItems.Item(1).Switch = "1"
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                ' Syntax positions are fixed at 4, 7 and 8 for the three items, so this collection
                ' leaves positions 5 and 6 unused.
                .SyntaxPosition = 7
            End With 'subCommandItem_
            NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1) = subCommandItem_
            subCommandItem_ = New MyCommandItem
            With subCommandItem_
                .Index = 2
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 8
            End With
            ' Each slot is written through the full tree path, which names the same collection
            ' that the enclosing With block refers to.
            NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2) = subCommandItem_
        End With 'NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4)
    End Function
End Module
