''' <summary>
''' Fills the parameter list of the scope dump command, stored at items 2, 2, 7 and 2 below the tree
''' entry at parentIndeX_, so every level on that path must already exist. The function sets the
''' collection's count, item array and flags, then configures the four items in place through With
''' blocks: target server, target scope, output file and help. Server and scope reuse the value
''' group numbers of the sibling scope commands, and syntax positions 4, 6, 9 and 10 order the parts
''' of the built command.
''' </summary>
Module DHCP_Server_Scope_Dump
    ''' <summary>
    ''' Builds the four parameters of the scope dump command (path 2, 2, 7, 2 below the parent).
    ''' </summary>
    Public Function InitializeNetshDHCPServerScopeDumpData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        ' Count matches the ReDim below: four items, 0 to 3. ReDim without Preserve discards any
        ' existing items.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(2).SubCommandsCollection.Count = 4
        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0 To 3)

        ' False here, as in the other leaf parameter lists; only the Initiate collection that
        ' holds Reconcile sets this to True.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(2).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        ' True marks these four items as leaves, since none of them is given a sub-command
        ' collection.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(2).SubCommandsCollection.IsEndOfBranch = True
        ' Minus one leaves no parameter selected after each rebuild.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(2).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(2).SubCommandsCollection.ParentName = "Netsh DHCP Server Scope Dump"

        ' The With blocks write straight into the array slots, so they work only after the ReDim
        ' above has created slots 0 to 3.
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0)
            .Index = 0
            .DisplayName = "Target server"
            .InputControlType = InputControlTypeEnum.TextBox
            ' Server group 9 and scope group 76 match the Delete and Reconcile items, and so do
            ' positions 4 and 6.
            .SharedValuesGroupIndex = 9
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 4
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1)
            .Index = 1
            .DisplayName = "Target scope"
            .SharedValuesGroupIndex = 76
            .InputControlType = InputControlTypeEnum.TextBox
            ' The scope is required, while the server item above leaves IsRequired unset and so
            ' may stay empty.
            .IsRequired = True
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 6
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2)
            .Index = 2
            .DisplayName = "Output To File"
            ' The switch is the shell's output redirection. Its trailing space separates the
            ' operator from the file path, which is chosen through a save dialog.
            .Switch = "> "
            .InputControlType = InputControlTypeEnum.TextBox
            ' The path typed or picked here follows the redirection switch and is auto-quoted like
            ' the other text inputs.
            .BrowseDialogType = BrowseDialogTypeStruct.FileSave
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 9
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(2).SubCommandsCollection.Item(3)
            .Index = 3
            .DisplayName = "Help"
            .Switch = "/?"
            ' Help sets no InputControlType, unlike the three items before it.
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            ' Help stays last, at position 10.
            .SyntaxPosition = 10
        End With
    End Function
End Module
