''' <summary>
''' Builds the leaf form for the DHCP server dump command in slot 2 of the server branch, with three
''' items: server, an output file and help. The header is set around a ReDim to upper bound 2, which
''' gives indexes 0 to 2 to match Count = 3. Each slot is then filled in index order.
''' </summary>
Module DHCP_Server_Server_Dump

    Public Function InitializeNetshDHCPServerServerDumpData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Count = 3
        ' Without Preserve, any earlier items are discarded. The header fields set on the
        ' collection itself are not touched by this line.
        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2)
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.IsEndOfBranch = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.ParentName = "Netsh DHCP Server Dump"

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0)
            .Index = 0
            .DisplayName = "Server"
            ' This item shares group 9 with the target server items of the export, import and
            ' delete class forms.
            .SharedValuesGroupIndex = 9
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 4
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1)
            .Index = 1
            .DisplayName = "Output To File"
            ' The switch is the command-line output redirection symbol, paired with a save dialog
            ' for choosing the file.
            .Switch = "> "
            .InputControlType = InputControlTypeEnum.TextBox
            .BrowseDialogType = BrowseDialogTypeStruct.FileSave
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2)
            .Index = 2
            .DisplayName = "Help"
            .Switch = "/?"
            ' Help runs /? on double click and sits at position 8, like most other help items.
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 8
        End With

    End Function

End Module
