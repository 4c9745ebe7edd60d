''' <summary>
''' Sets up the same four input items as the plain Clients node, but for the sibling leaf at child
''' index 1 under the same 2, 2, 7, 5 path from the parentIndeX_ entry of
''' NetCommandsVirtualListviewTrEE_. The collection is sized and flagged before its items are
''' written, and only the last index on the path and ParentName set this node apart. The whole path
''' has to exist before the call.
''' </summary>
Module DHCP_Server_Scope_Show_ClientsV5

    ''' <summary>
    ''' Writes into the global tree in place; it builds no separate collection.
    ''' </summary>
    Public Function InitializeNetshDHCPServerScopeShowClientsV5Data(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_)
            ' Count 4 pairs with the ReDim bound of 3 on the next line; if one changes, the other
            ' must too.
            .SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.Count = 4
            ' Without Preserve, this ReDim discards whatever items the node held and leaves four
            ' fresh slots.
            ReDim .SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3)
            .SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
            ' Marks this collection as a leaf, like the plain Clients node.
            .SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.IsEndOfBranch = True
            ' -1 means no item starts out selected.
            .SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.CurrentlySelectedItemIndex = -1
            ' ParentName is the only text that differs from the plain Clients node.
            .SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.ParentName = "Netsh DHCP Server Scope Show ClientsV5"

            ' The item blocks below match the plain Clients node; a change meant for both leaves
            ' has to be made in both files.
            With .SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection
                With .Item(0)
                    .Index = 0
                    .DisplayName = "Target server"
                    .InputControlType = InputControlTypeEnum.TextBox
                    ' The server and scope items use the same shared value group constants as in
                    ' the other files here.
                    .SharedValuesGroupIndex = NetcommandsShareValuesGroupNo.SVG_TARGET_SERVER
                    .AutoQuote = True
                    .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                    ' Positions 4, 6, 9 and 10 are unique within this node but leave gaps.
                    .SyntaxPosition = 4
                End With
                With .Item(1)
                    .Index = 1
                    .DisplayName = "Target scope"
                    .SharedValuesGroupIndex = NetcommandsShareValuesGroupNo.SVG_TARGET_SCOPE
                    .InputControlType = InputControlTypeEnum.TextBox
                    ' Only the scope item is marked as required.
                    .IsRequired = True
                    .AutoQuote = True
                    .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                    .SyntaxPosition = 6
                End With
                With .Item(2)
                    .Index = 2
                    .DisplayName = "Output Detail"
                    .InputControlType = InputControlTypeEnum.ComboBox
                    .AutoQuote = True
                    ' Bound 1 gives two combo entries, matching Count on the next line.
                    ReDim .ComboBoxItems.Item(1)
                    .ComboBoxItems.Count = 2
                    .ComboBoxItems.Item(0).DisplayName = "Default (Show IPAddr, Mask, UID, Lease, DataType)"
                    ' The default choice carries Switch "0" and the full-detail choice carries
                    ' "1".
                    .ComboBoxItems.Item(0).Switch = "0"
                    .ComboBoxItems.Item(1).DisplayName = "Show All Information"
                    .ComboBoxItems.Item(1).Switch = "1"
                    .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                    .SyntaxPosition = 9
                End With
                With .Item(3)
                    .Index = 3
                    .DisplayName = "Help"
                    ' This item has no input control; the fixed /? switch and the double-click
                    ' flag are what it adds.
                    .Switch = "/?"
                    .ExecuteOnDBLClick = True
                    .PermanentBgColor = globalHelpItemBackgroundColoR_
                    .IsHelpItem = True
                    .SyntaxPosition = 10
                End With
            End With
        End With

    End Function

End Module
