''' <summary>
''' Builds a two-level part of the same command tree for the scope initiate command, reached through
''' child path 2, 2, 7, 3 below the caller's top-level index. The outer collection holds one item,
''' Reconcile, which owns its own four-item collection: target server, target scope, a fix checkbox
''' and help. Each level is sized by setting Count and then re-creating its array with ReDim before
''' its items are filled.
''' </summary>
Module DHCP_Server_Scope_Initiate
    Public Function InitializeNetshDHCPServerScopeInitiateData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        ' Count 1 matches the single slot 0 made by the ReDim on the next line.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(3).SubCommandsCollection.Count = 1
        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0 To 0)


        ' The outer level is flagged as not the end of its branch and as taking data from the
        ' selected item only; its only item, Reconcile, leads to a further level.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(3).SubCommandsCollection.ExtractDataOfSelectedItemOnly = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(3).SubCommandsCollection.IsEndOfBranch = False
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(3).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(3).SubCommandsCollection.ParentName = "Netsh DHCP Server Scope Initiate"

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0)
            .Index = 0
            .DisplayName = "Reconcile"
            .Switch = "reconcile"
            .SyntaxPosition = 8

            ' The nested collection is sized the same way as the outer one, Count 4 with slots 0
            ' to 3.
            .SubCommandsCollection.Count = 4
            ReDim .SubCommandsCollection.Item(0 To 3)
            .SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
            ' These flags are the reverse of the outer level's, which makes the reconcile list the
            ' leaf.
            .SubCommandsCollection.IsEndOfBranch = True
            .SubCommandsCollection.CurrentlySelectedItemIndex = -1
            .SubCommandsCollection.ParentName = "Netsh DHCP Server Scope Initiate Reconcile"

            'subcommands....
            With .SubCommandsCollection.Item(0)
                .Index = 0
                .DisplayName = "target server"
                ' These text fields reuse shared groups 9 and 76, as in the delete
                ' reservedoptionvalue node, but unlike there they do not set AutoQuote.
                .SharedValuesGroupIndex = 9
                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 4
            End With
            With .SubCommandsCollection.Item(1)
                .Index = 1
                .DisplayName = "target scope"
                .SharedValuesGroupIndex = 76
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 6
            End With
            With .SubCommandsCollection.Item(2)
                .Index = 2
                .DisplayName = "Fix"
                .Switch = "fix"
                ' Fix is a checkbox carrying the literal switch fix rather than a typed text
                ' value.
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 9
            End With
            With .SubCommandsCollection.Item(3)
                .Index = 3
                .DisplayName = "Help"
                ' Help again uses the /? switch and takes the last SyntaxPosition, 10.
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 10
            End With
        End With
    End Function

End Module
