''' <summary>
''' Builds the leaf form for the DHCP server import command in slot 4 of the same branch that holds
''' export in slot 3, using the same four-item layout. The header marks an end of branch with no
''' selection and with all items contributing. The array is then recreated, and each entry is
''' configured in index order.
''' </summary>
Module DHCP_Server_Import

    Public Function InitializeNetshDHCPServerServerImportData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        ' Count 4 matches the ReDim to upper bound 3 below. If one is changed without the other,
        ' the announced count and the real array length disagree.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(4).SubCommandsCollection.Count = 4
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(4).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(4).SubCommandsCollection.IsEndOfBranch = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(4).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(4).SubCommandsCollection.ParentName = "Netsh DHCP Server Import"
        ' Recreating the array without Preserve drops any items left from an earlier run, so this
        ' must come before the With blocks that write into the slots.
        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3)

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0)
            .Index = 0
            .DisplayName = "Target server"
            .InputControlType = InputControlTypeEnum.TextBox
            ' This is the same shared-values group 9 used by the other target server items.
            .SharedValuesGroupIndex = 9
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 4
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1)
            .Index = 1
            .DisplayName = "File Name"
            .AutoQuote = True
            .IsRequired = True
            .InputControlType = InputControlTypeEnum.TextBox
            ' FileOpen instead of FileSave is the only difference from the export layout.
            .BrowseDialogType = BrowseDialogTypeStruct.FileOpen
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 6
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2)
            .Index = 2
            ' This item is optional and unquoted, unlike the file name item.
            .DisplayName = "Scope List"
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3)
            .Index = 3
            .DisplayName = "Help"
            ' Help takes the last slot, and its /? switch runs on double click.
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .IsHelpItem = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .SyntaxPosition = 8
        End With

    End Function

End Module
