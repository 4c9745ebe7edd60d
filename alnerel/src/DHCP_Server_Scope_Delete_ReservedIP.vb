''' <summary>
''' Fills the five parts of the node at last index 4 on the 2, 2, 7, 1 path under the caller's root
''' entry: server, scope, reserved address, hardware address and help. It follows the same order as
''' its siblings, collection flags first and then items 0 to 4, each written straight into the
''' global tree.
''' </summary>
Module DHCP_Server_Scope_Delete_ReservedIP
    Public Function InitializeNetshDHCPServerScopeDeleteReservedIPData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        ' The path walk needs every intermediate item already created; index 4 is the last of the
        ' five neighbours filled by these modules.
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4)

            .SubCommandsCollection.Count = 5
            ' Bound 4 yields slots 0 to 4 to match Count; ReDim also discards items from any
            ' earlier build.
            ReDim .SubCommandsCollection.Item(4)
            .SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
            .SubCommandsCollection.IsEndOfBranch = True
            .SubCommandsCollection.CurrentlySelectedItemIndex = -1   'Do not remove
            '------------------------------------------------------------------------------------
            .SubCommandsCollection.ParentName = "Netsh DHCP Server Scope Delete ReservedIP"   'Do not remove
            '--------------------------------------------------------
            .SubCommandsCollection.Item(0) = New MyCommandItem
            With .SubCommandsCollection.Item(0)
                'Pls make sure to set .IsEndOfBranch to True for the last child node
                .Index = 0
                .DisplayName = "Target server"
                .InputControlType = InputControlTypeEnum.TextBox  '1: textbox , 2: combobox
                ' Group 9 and, below, group 76 are the same numbers every sibling uses for server
                ' and scope.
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
                ' The reserved address and the MAC address that follows are both required, and sit
                ' at positions 9 and 10.
                .DisplayName = "Reserved IP"
                .InputControlType = InputControlTypeEnum.TextBox  '1: textbox , 2: combobox
                .IsRequired = True
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = 9
            End With

            .SubCommandsCollection.Item(3) = New MyCommandItem
            With .SubCommandsCollection.Item(3)
                .Index = 3
                .DisplayName = "MAC Address"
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
                ' Being a help item, it has no input control and no IsRequired; its only payload
                ' is the "/?" switch, run on double click.
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True

                .SyntaxPosition = 11
            End With

        End With

    End Function

End Module
