''' <summary>
''' Fills in the input items of one leaf node in the shared NetCommandsVirtualListviewTrEE_ tree,
''' reached from the entry at parentIndeX_ through child indices 2, 2, 7, 5 and then 0. The node's
''' collection is sized first, then marked as the end of a branch with nothing selected, and then
''' each of its four items gets a label, input control, colour and syntax position. Every collection
''' along that path must already exist before the call, because each Item lookup depends on the one
''' before it.
''' </summary>
Module DHCP_Server_Scope_Show_Clients

    ''' <summary>
    ''' Writes into the global tree in place; parentIndeX_ only chooses which top-level entry's
    ''' branch is filled.
    ''' </summary>
    Public Function InitializeNetshDHCPServerScopeShowClientsData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_)
            ' Count has to stay one more than the upper bound given to ReDim on the next line: 4
            ' items means Item(3), so the slots are 0 to 3.
            .SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Count = 4
            ' ReDim without Preserve replaces the whole Item array, so any items this node held
            ' before are dropped and rebuilt below.
            ReDim .SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3)
            .SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
            .SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.IsEndOfBranch = True
            ' -1 means no item of this node is selected yet.
            .SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.CurrentlySelectedItemIndex = -1
            .SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.ParentName = "Netsh DHCP Server Scope Show Clients"

            ' Every block below works on this same leaf collection, so adding an item means
            ' raising Count, raising the ReDim bound and adding a With block for the next slot.
            With .SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection
                With .Item(0)
                    ' In every item here, Index equals the array slot it is written to.
                    .Index = 0
                    .DisplayName = "Target server"
                    .InputControlType = InputControlTypeEnum.TextBox
                    .SharedValuesGroupIndex = NetcommandsShareValuesGroupNo.SVG_TARGET_SERVER
                    .AutoQuote = True
                    .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                    ' SyntaxPosition values in this node are 4, 6, 9 and 10, so they need not be
                    ' consecutive, but no two items share one.
                    .SyntaxPosition = 4
                End With
                With .Item(1)
                    .Index = 1
                    .DisplayName = "Target scope"
                    .SharedValuesGroupIndex = NetcommandsShareValuesGroupNo.SVG_TARGET_SCOPE
                    .InputControlType = InputControlTypeEnum.TextBox
                    ' The scope is the only item this node marks as required.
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
                    ' Two combo entries give an upper bound of 1 and a Count of 2, the same
                    ' bound-plus-one rule used for the item array.
                    ReDim .ComboBoxItems.Item(1)
                    .ComboBoxItems.Count = 2
                    .ComboBoxItems.Item(0).DisplayName = "Default (Show IPAddr, Mask, UID, Lease, DataType)"
                    ' Each entry's Switch holds the text tied to that choice: "0" for the default
                    ' view and "1" for full detail.
                    .ComboBoxItems.Item(0).Switch = "0"
                    .ComboBoxItems.Item(1).DisplayName = "Show All Information"
                    .ComboBoxItems.Item(1).Switch = "1"
                    .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                    .SyntaxPosition = 9
                End With
                With .Item(3)
                    .Index = 3
                    .DisplayName = "Help"
                    ' The help item gets no InputControlType; its Switch is the fixed /? text, and
                    ' it is marked to run on double-click.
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
