''' <summary>
''' Sets up the four parts of the node at last index 2 on the 2, 2, 7, 1 path below the caller's
''' root entry: server, scope, one address-or-host-name text box, and help. Flags are written on the
''' collection before its items, and each item is built in slot order with its syntax position.
''' </summary>
Module DHCP_Server_Scope_Delete_Lease
    Public Function InitializeNetshDHCPServerScopeDeleteLeaseData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2)

            ' Four items here, so the array bound is 3, one less than in the range modules; the
            ' two numbers must change together.
            .SubCommandsCollection.Count = 4
            ReDim .SubCommandsCollection.Item(3)
            .SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
            .SubCommandsCollection.IsEndOfBranch = True
            .SubCommandsCollection.CurrentlySelectedItemIndex = -1   'Do not remove
            '------------------------------------------------------------------------------------
            .SubCommandsCollection.ParentName = "Netsh DHCP Server Scope Delete Lease"   'Do not remove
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

                .SyntaxPosition = 4
            End With


            .SubCommandsCollection.Item(1) = New MyCommandItem
            With .SubCommandsCollection.Item(1)
                .Index = 1
                .DisplayName = "Target scope"
                .SharedValuesGroupIndex = 76
                .InputControlType = InputControlTypeEnum.TextBox  '1: textbox , 2: combobox
                ' Only scope and the address-or-name item are required; the server item has no
                ' IsRequired.
                .IsRequired = True
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = 6
            End With

            .SubCommandsCollection.Item(2) = New MyCommandItem
            With .SubCommandsCollection.Item(2)
                .Index = 2
                ' This single text box takes the place of the start and end address pair used by
                ' the range deletions, so the help item moves up to slot 3 and position 10.
                .DisplayName = "IP Address/Host Name"
                .InputControlType = InputControlTypeEnum.TextBox  '1: textbox , 2: combobox
                .IsRequired = True
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = 9
            End With

            .SubCommandsCollection.Item(3) = New MyCommandItem
            With .SubCommandsCollection.Item(3)
                .Index = 3
                .DisplayName = "Help"
                ' No input control is set on the help item; it contributes just "/?" and fires on
                ' double click.
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True

                .SyntaxPosition = 10
            End With

        End With

    End Function

End Module
