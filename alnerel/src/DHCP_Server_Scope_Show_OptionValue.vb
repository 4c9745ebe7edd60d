''' <summary>
''' Fills in the five input items of the leaf at child index 4 under the 2, 2, 7, 5 path from the
''' parentIndeX_ entry of NetCommandsVirtualListviewTrEE_. Unlike the Clients nodes, it sets the
''' collection's flags first and resizes the Item array afterwards, and then fills server, scope,
''' two optional name filters and a help item in slot order. The path has to exist before the call.
''' </summary>
Module DHCP_Server_Scope_Show_OptionValue

    ''' <summary>
    ''' Writes into the global tree in place and builds no new collection.
    ''' </summary>
    Public Function InitializeNetshDHCPServerScopeShowOptionValueData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_)
            ' Count 5 must match the ReDim bound of 4 further down: slots 0 to 4.
            .SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(4).SubCommandsCollection.Count = 5
            .SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(4).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
            .SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(4).SubCommandsCollection.IsEndOfBranch = True
            ' -1 means no item is selected when the node is first shown.
            .SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(4).SubCommandsCollection.CurrentlySelectedItemIndex = -1
            .SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(4).SubCommandsCollection.ParentName = "Netsh DHCP Server Scope Show OptionValue"
            ' The ReDim comes after the flags here, which is harmless because it replaces only the
            ' Item array and leaves Count, the flags and ParentName as they were set.
            ReDim .SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4)

            ' All five With blocks below write into the array that was just resized.
            With .SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(4).SubCommandsCollection
                With .Item(0)
                    ' Index equals the slot number in each of the five items.
                    .Index = 0
                    .DisplayName = "Target server"
                    .InputControlType = InputControlTypeEnum.TextBox
                    .SharedValuesGroupIndex = NetcommandsShareValuesGroupNo.SVG_TARGET_SERVER
                    .AutoQuote = True
                    .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                    .SyntaxPosition = 4
                End With
                With .Item(1)
                    .Index = 1
                    .DisplayName = "Target scope"
                    .SharedValuesGroupIndex = NetcommandsShareValuesGroupNo.SVG_TARGET_SCOPE
                    .InputControlType = InputControlTypeEnum.TextBox
                    ' Among the five items, the scope is the only one marked required; the two
                    ' name filters can be left empty.
                    .IsRequired = True
                    .AutoQuote = True
                    .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                    .SyntaxPosition = 6
                End With
                With .Item(2)
                    .Index = 2
                    .DisplayName = "User Name"
                    ' Switch holds the fixed user= text tied to this field, and the next flag asks
                    ' for the entered text to be joined onto earlier text.
                    .Switch = "user="
                    .InputControlType = InputControlTypeEnum.TextBox
                    ' Set on both name filters, here and on the vendor item.
                    .ConcatenateTextValueToPrevText = True
                    .AutoQuote = True
                    .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                    ' The name filters take positions 9 and 10, just after the scope's 6, and help
                    ' follows at 11.
                    .SyntaxPosition = 9
                End With
                With .Item(3)
                    .Index = 3
                    .DisplayName = "Vendor Name"
                    .Switch = "vendor="
                    .InputControlType = InputControlTypeEnum.TextBox
                    ' The vendor entry uses the second colour group.
                    .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
                    ' Same joining flag as the user item, paired with the vendor= switch.
                    .ConcatenateTextValueToPrevText = True
                    .AutoQuote = True
                    .SyntaxPosition = 10
                End With
                With .Item(4)
                    .Index = 4
                    .DisplayName = "Help"
                    .Switch = "/?"
                    ' The help item has no input control; it adds only the /? switch and the
                    ' double-click flag.
                    .ExecuteOnDBLClick = True
                    .IsHelpItem = True
                    .PermanentBgColor = globalHelpItemBackgroundColoR_
                    .SyntaxPosition = 11
                End With
            End With
        End With

    End Function

End Module
