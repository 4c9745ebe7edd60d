''' <summary>
''' Builds the five child items under one node of the global command tree, the node found from the
''' root entry at the caller's index through the fixed child path 2, 2, 7, 1, 0. The collection's
''' flags are set first, then each item is created in slot order: target server, target scope, start
''' and end address text boxes, and a help item. All work is done on the shared tree through a With
''' block, so callers see the result there.
''' </summary>
Module DHCP_Server_Scope_Delete_ExcludeRange
    Public Function InitializeNetshDHCPServerScopeDeleteExcludeRangeData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        ' Every collection on this path must already hold its items; a missing link throws before
        ' anything is written. Sibling modules walk the same path and differ only in the last
        ' index.
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0)

            ' Count and the ReDim bound move together: five items means upper bound 4. ReDim
            ' without Preserve drops items left by an earlier call, so a second run rebuilds the
            ' list.
            .SubCommandsCollection.Count = 5
            ReDim .SubCommandsCollection.Item(4)
            .SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
            .SubCommandsCollection.IsEndOfBranch = True
            .SubCommandsCollection.CurrentlySelectedItemIndex = -1   'Do not remove
            '------------------------------------------------------------------------------------
            .SubCommandsCollection.ParentName = "Netsh DHCP Server Scope delete ExcludeRange"   'Do not remove
            '--------------------------------------------------------
            .SubCommandsCollection.Item(0) = New MyCommandItem
            With .SubCommandsCollection.Item(0)
                'Pls make sure to set .IsEndOfBranch to True for the last child node
                .Index = 0
                .DisplayName = "Target server"
                .InputControlType = InputControlTypeEnum.TextBox  '1: textbox , 2: combobox
                ' Group 9 is also given to the target server item in each sibling module on this
                ' branch.
                .SharedValuesGroupIndex = 9
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = 4
            End With


            .SubCommandsCollection.Item(1) = New MyCommandItem
            With .SubCommandsCollection.Item(1)
                .Index = 1
                .DisplayName = "Target scope"
                .SharedValuesGroupIndex = 76
                .InputControlType = InputControlTypeEnum.TextBox  '1: textbox , 2: combobox
                .IsRequired = True
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = 6
            End With

            .SubCommandsCollection.Item(2) = New MyCommandItem
            With .SubCommandsCollection.Item(2)
                .Index = 2
                .DisplayName = "Start IP Address"
                .InputControlType = InputControlTypeEnum.TextBox  '1: textbox , 2: combobox
                .IsRequired = True
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = 9
            End With

            .SubCommandsCollection.Item(3) = New MyCommandItem
            With .SubCommandsCollection.Item(3)
                .Index = 3
                .DisplayName = "End IP Address"
                .InputControlType = InputControlTypeEnum.TextBox  '1: textbox , 2: combobox
                .IsRequired = True
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = 10
            End With

            .SubCommandsCollection.Item(4) = New MyCommandItem
            With .SubCommandsCollection.Item(4)
                .Index = 4
                .DisplayName = "Help"
                ' The help item has no input control or IsRequired; it sends only the "/?" switch
                ' and runs on double click.
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True

                .SyntaxPosition = 11
            End With

        End With

    End Function

End Module
