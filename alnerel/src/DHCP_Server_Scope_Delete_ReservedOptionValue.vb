''' <summary>
''' Fills one node of the global command tree NetCommandsVirtualListviewTrEE_ with seven parameter
''' items for the delete reservedoptionvalue command. The node is reached from the caller's
''' top-level index through the fixed child path 2, 2, 7, 1, 5. Its collection flags are set first,
''' then its item array is re-created and each slot is configured in its own With block. Every
''' parent node and SubCommandsCollection on that path must already exist before the call, because
''' only this last level is sized here. Items 0 to 3 are plain text fields, 4 and 5 carry a switch
''' prefix, and 6 is the help entry.
''' </summary>
Module DHCP_Server_Scope_Delete_ReservedOptionValue
    Public Function InitializeNetshDHCPServerScopeDeleteReservedOptionValueData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        ' Count 7 matches the seven slots, indexes 0 to 6, made by the ReDim below, so adding an
        ' item means changing both numbers together.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).SubCommandsCollection.Count = 7
        ' This node is flagged as the end of its branch and not limited to the selected item, the
        ' opposite of the Initiate node's outer collection.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).SubCommandsCollection.IsEndOfBranch = True
        ' -1 lies outside the 0 to 6 item range, so no item index starts selected.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).SubCommandsCollection.ParentName = "Netsh DHCP Server Scope Delete ReservedOptionValue"

        ' ReDim without Preserve replaces the whole item array, so anything from an earlier call
        ' is dropped and rebuilt by the blocks that follow.
        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0 To 6)

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0)
            .Index = 0
            .DisplayName = "Target server"
            .InputControlType = InputControlTypeEnum.TextBox
            ' Group 9 is also used by the target server field of the Initiate reconcile node, and
            ' group 76 plays the same role for the scope field below.
            .SharedValuesGroupIndex = 9
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' SyntaxPosition values rise with item order (4, 6, 9, 10, 11, 12, 13) but have gaps,
            ' so they are not derived from Index.
            .SyntaxPosition = 4
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1)
            .Index = 1
            .DisplayName = "Target scope"
            .SharedValuesGroupIndex = 76
            .InputControlType = InputControlTypeEnum.TextBox
            ' Scope, reserved IP and option code are marked required, while the target server
            ' above is not.
            .IsRequired = True

            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 6
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2)
            .Index = 2
            .DisplayName = "Reserved IP"
            .InputControlType = InputControlTypeEnum.TextBox
            .IsRequired = True
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 9
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3)
            .Index = 3
            .DisplayName = "Option Code"
            .InputControlType = InputControlTypeEnum.TextBox
            .IsRequired = True
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 10
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).SubCommandsCollection.Item(4)
            .Index = 4
            .DisplayName = "User Name"
            ' Unlike items 0 to 3, this item has a switch prefix and is flagged to join its text
            ' to the previous text, as vendor= is below.
            .Switch = "user="
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 11
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).SubCommandsCollection.Item(5)
            .Index = 5
            .DisplayName = "Vendor Name"
            .Switch = "vendor="
            .InputControlType = InputControlTypeEnum.TextBox
            ' Vendor name is the only item here given the group 2 background colour.
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .ConcatenateTextValueToPrevText = True
            .AutoQuote = True
            .SyntaxPosition = 12
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).SubCommandsCollection.Item(6)
            .Index = 6
            .DisplayName = "Help"
            ' The help item has no input control or AutoQuote and is flagged to run on double
            ' click.
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .IsHelpItem = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .SyntaxPosition = 13
        End With


    End Function
End Module
