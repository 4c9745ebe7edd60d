''' <summary>
''' Builds the six parts of the node at last index 3 on the 2, 2, 7, 1 path under the caller's root
''' entry: server, scope, option code, user and vendor switches, and help. Unlike its siblings, it
''' sets the collection flags and ParentName before the ReDim, which still has to come before the
''' first item is stored. The two switch items carry the ConcatenateTextValueToPrevText flag.
''' </summary>
Module DHCP_Server_Scope_Delete_OptionValue
    Public Function InitializeNetshDHCPServerScopeDeleteOptionValueData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3)

            ' Count 6 pairs with the ReDim bound 5 a few lines below; changing one without the
            ' other leaves slots and count out of step.
            .SubCommandsCollection.Count = 6
            .SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
            .SubCommandsCollection.IsEndOfBranch = True
            .SubCommandsCollection.CurrentlySelectedItemIndex = -1   'Do not remove
            '------------------------------------------------------------------------------------
            .SubCommandsCollection.ParentName = "Netsh DHCP Server Scope Delete OptionValue"   'Do not remove
            '--------------------------------------------------------
            ReDim .SubCommandsCollection.Item(5)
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
                .IsRequired = True
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = 6
            End With

            .SubCommandsCollection.Item(2) = New MyCommandItem
            With .SubCommandsCollection.Item(2)
                .Index = 2
                .DisplayName = "Option Code"
                .InputControlType = InputControlTypeEnum.TextBox  '1: textbox , 2: combobox
                .IsRequired = True
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = 9
            End With

            .SubCommandsCollection.Item(3) = New MyCommandItem
            With .SubCommandsCollection.Item(3)
                .Index = 3
                .DisplayName = "User Name"
                ' The switch text "user=" is set alongside the typed value, and the item has no
                ' IsRequired. Both it and the vendor item carry the concatenation flag.
                .Switch = "user="
                .InputControlType = InputControlTypeEnum.TextBox  '1: textbox , 2: combobox
                .ConcatenateTextValueToPrevText = True
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = 10
            End With


            .SubCommandsCollection.Item(4) = New MyCommandItem
            With .SubCommandsCollection.Item(4)
                .Index = 4
                .DisplayName = "Vendor Name"
                .Switch = "vendor="
                .InputControlType = InputControlTypeEnum.TextBox  '1: textbox , 2: combobox
                ' Group 2 background sets the vendor item apart from the group 1 parts above;
                ' AutoQuote is left at its default here, unlike the user item.
                .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
                .ConcatenateTextValueToPrevText = True

                .SyntaxPosition = 11
            End With

            .SubCommandsCollection.Item(5) = New MyCommandItem
            With .SubCommandsCollection.Item(5)
                .Index = 5
                .DisplayName = "Help"
                ' Help moves to slot 5 and position 12, after the two extra switches.
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .IsHelpItem = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_

                .SyntaxPosition = 12
            End With

        End With

    End Function

End Module
