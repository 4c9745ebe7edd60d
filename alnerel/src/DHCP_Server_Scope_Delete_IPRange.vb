''' <summary>
''' Fills the five command parts for the node at last index 1 on the same 2, 2, 7, 1 path under the
''' caller's root entry. Collection flags come first, then items 0 to 4 are created in order:
''' server, scope, a start and an end address, and help. Results are written straight into the
''' global tree.
''' </summary>
Module DHCP_Server_Scope_Delete_IPRange
    Public Function InitializeNetshDHCPServerScopeDeleteIPRangeData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        ' Index 1 selects this node; the same walk with index 0 and 2 to 4 serves the neighbouring
        ' modules. Each step needs its item already created, or the chain throws.
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1)

            .SubCommandsCollection.Count = 5
            ' Upper bound 4 gives the five slots counted above; the ReDim must precede the first
            ' Item assignment and empties any list from a prior run.
            ReDim .SubCommandsCollection.Item(4)
            .SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
            .SubCommandsCollection.IsEndOfBranch = True
            .SubCommandsCollection.CurrentlySelectedItemIndex = -1   'Do not remove
            '------------------------------------------------------------------------------------
            .SubCommandsCollection.ParentName = "Netsh DHCP Server Scope delete IPRange"   'Do not remove
            '--------------------------------------------------------
            .SubCommandsCollection.Item(0) = New MyCommandItem
            With .SubCommandsCollection.Item(0)
                'Pls make sure to set .IsEndOfBranch to True for the last child node
                .Index = 0
                .DisplayName = "Target server"
                .InputControlType = InputControlTypeEnum.TextBox  '1: textbox , 2: combobox
                .SharedValuesGroupIndex = 9
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                ' Positions run 4, 6, 9, 10, 11 down the list, independent of the 0 to 4 Index
                ' values.
                .SyntaxPosition = 4
            End With


            .SubCommandsCollection.Item(1) = New MyCommandItem
            With .SubCommandsCollection.Item(1)
                .Index = 1
                .DisplayName = "Target scope"
                .SharedValuesGroupIndex = 76
                .InputControlType = InputControlTypeEnum.TextBox  '1: textbox , 2: combobox
                ' Scope and both addresses are marked required; the server item above is not.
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
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True

                .SyntaxPosition = 11
            End With

        End With

    End Function

End Module
