''' <summary>
''' Builds the three fields of the DatabaseBackupPath command in the node beside the backup interval
''' one, sizing its array and then filling slots 0 to 2 in order. Each field is configured in one
''' reused local before being written into its slot, and the slot numbers, Index values and rising
''' SyntaxPositions 4, 7 and 8 stay in step. With no Return, the function gives back Nothing.
''' </summary>
Module DHCP_Server_Server_Set_DatabaseBackupPath
    ''' <summary>
    ''' Fills the node at Item(2), Item(2), Item(8), Item(2) under the root chosen by parentIndeX_,
    ''' which sits beside the backup interval node at Item(1).
    ''' </summary>
    Public Function InitializeNetshDHCPServerServerSetDBBackupPathData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(2).SubCommandsCollection
            ' Count 3 must agree with ReDim .Item(2), which gives slots 0 to 2.
            .Count = 3
            ' ReDim without Preserve discards any earlier items, so each slot stays empty until it
            ' is reassigned below.
            ReDim .Item(2)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' Starts with no field selected.
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh DHCP Server Set DatabaseBackupPath"
            Dim subCommandItem_ As New MyCommandItem
            With subCommandItem_
                .Index = 0
                .DisplayName = "Target server"
                .InputControlType = InputControlTypeEnum.TextBox
                ' Joins the SVG_TARGET_SERVER group used by the target server field in each of the
                ' other Set commands here.
                .SharedValuesGroupIndex = NetcommandsShareValuesGroupNo.SVG_TARGET_SERVER
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 4
            End With
            ' The full path names the same collection as the outer With; storing into slot 0 here,
            ' and so on below, keeps slot and Index equal.
            NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0) = subCommandItem_
            ' Replacing the local with a new item before each field keeps the previous field's
            ' settings from leaking into the next.
            subCommandItem_ = New MyCommandItem
            With subCommandItem_
                .Index = 1
                .DisplayName = "New Backup Path"
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .AutoQuote = True
                ' The path is required and can be picked with a folder dialog. It sits at position
                ' 7, between target server at 4 and help at 8.
                .BrowseDialogType = BrowseDialogTypeStruct.Folder
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With
            NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1) = subCommandItem_
            subCommandItem_ = New MyCommandItem
            With subCommandItem_
                ' Help differs from the input fields: no input control, no AutoQuote, its own
                ' background color and the /? switch run on double click.
                .Index = 2
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 8
            End With
            NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2) = subCommandItem_
        End With 'NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(2)
    End Function
End Module
