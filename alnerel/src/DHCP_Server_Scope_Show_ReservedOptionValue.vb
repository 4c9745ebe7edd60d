''' <summary>
''' Fills in the six input items of the leaf at child index 6 under the 2, 2, 7, 5 path from the
''' parentIndeX_ entry of NetCommandsVirtualListviewTrEE_. It follows the OptionValue node's layout
''' (flags first, then a ReDim of the Item array, then the items in slot order) but adds a required
''' reserved IP item before the user and vendor filters, which moves them and the help item up one
''' slot and one syntax position. The path has to exist before the call.
''' </summary>
Module DHCP_Server_Scope_Show_ReservedOptionValue

    ''' <summary>
    ''' Writes into the shared tree in place and builds no new collection.
    ''' </summary>
    Public Function InitializeNetshDHCPServerScopeShowReservedOptionValueData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_)
            ' Count 6 pairs with the ReDim bound of 5 below: slots 0 to 5.
            .SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(6).SubCommandsCollection.Count = 6
            .SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(6).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
            .SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(6).SubCommandsCollection.IsEndOfBranch = True
            ' -1 means nothing is selected at first.
            .SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(6).SubCommandsCollection.CurrentlySelectedItemIndex = -1
            .SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(6).SubCommandsCollection.ParentName = "Netsh DHCP Server Scope Show ReservedOptionValue"
            ' Only the Item array is replaced here, so the Count, flags and ParentName set above
            ' stay as they are.
            ReDim .SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5)

            ' Every block below writes into the six-slot array just created; a new item needs a
            ' higher Count, a higher bound and a new block.
            With .SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(6).SubCommandsCollection
                With .Item(0)
                    .Index = 0
                    .DisplayName = "Target server"
                    .InputControlType = InputControlTypeEnum.TextBox
                    .SharedValuesGroupIndex = NetcommandsShareValuesGroupNo.SVG_TARGET_SERVER
                    .AutoQuote = True
                    .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                    ' Positions run 4, 6, 9, 10, 11, 12: unique, with gaps only before the
                    ' reserved IP.
                    .SyntaxPosition = 4
                End With
                With .Item(1)
                    .Index = 1
                    .DisplayName = "Target scope"
                    .SharedValuesGroupIndex = NetcommandsShareValuesGroupNo.SVG_TARGET_SCOPE
                    .InputControlType = InputControlTypeEnum.TextBox
                    ' Both scope and reserved IP are required in this node; the other entries are
                    ' optional.
                    .IsRequired = True
                    .AutoQuote = True
                    .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                    .SyntaxPosition = 6
                End With
                With .Item(2)
                    .Index = 2
                    ' Unlike the name filters, this item has no Switch, so only its entered text
                    ' is set.
                    .DisplayName = "Reserved IP"
                    .InputControlType = InputControlTypeEnum.TextBox
                    ' This is the second required item, following the scope at slot 1.
                    .IsRequired = True
                    .AutoQuote = True
                    .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                    .SyntaxPosition = 9
                End With
                With .Item(3)
                    .Index = 3
                    .DisplayName = "User Name"
                    ' Same user= switch and joining flag as in the OptionValue node, moved one
                    ' slot later.
                    .Switch = "user="
                    .InputControlType = InputControlTypeEnum.TextBox
                    ' The joining flag is set on both name filters, here and on the vendor item.
                    .ConcatenateTextValueToPrevText = True
                    .AutoQuote = True
                    .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                    .SyntaxPosition = 10
                End With
                With .Item(4)
                    .Index = 4
                    .DisplayName = "Vendor Name"
                    ' Vendor filter with its vendor= switch, now in slot 4 because the reserved IP
                    ' takes slot 2.
                    .Switch = "vendor="
                    .InputControlType = InputControlTypeEnum.TextBox
                    ' The vendor entry uses colour group 2.
                    .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
                    ' Same joining flag as the user item.
                    .ConcatenateTextValueToPrevText = True
                    .AutoQuote = True
                    .SyntaxPosition = 11
                End With
                With .Item(5)
                    .Index = 5
                    .DisplayName = "Help"
                    ' The help item takes the last slot, 5, and the last position, 12.
                    .Switch = "/?"
                    ' Double-click runs this item; it has no input control, only the fixed /?
                    ' switch.
                    .ExecuteOnDBLClick = True
                    .IsHelpItem = True
                    .PermanentBgColor = globalHelpItemBackgroundColoR_
                    .SyntaxPosition = 12
                End With
            End With
        End With

    End Function

End Module
