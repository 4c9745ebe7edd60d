' Fills the State entry, slot 5 of the Set level, with four children: server and scope fields, a
' required setting with four listed choices, and a help entry. Collection flags are set, the child
' array is allocated, and each slot is filled through a With block. The setting slot also
' allocates and fills its own list of choices. The Set level's initializer calls this only after
' creating slot 5, which every path here indexes into.
Option Strict Off
Option Explicit On
Module DHCP_Server_Scope_Set_State

    Public Function InitializeNetshDHCPServerScopeSetStateData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        ' Count 4 pairs with the ReDim to upper bound 3 on the next line, which creates slots 0 to
        ' 3. That ReDim also discards any children built by an earlier call.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(5).SubCommandsCollection.Count = 4
        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3)
        ' As in the other leaf collections, the flag is False here. The selection index below
        ' starts at -1, below index 0, so no child is selected at first.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(5).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(5).SubCommandsCollection.IsEndOfBranch = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(5).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(5).SubCommandsCollection.ParentName = "Netsh DHCP Server Scope Set State"


        '/By design, AutoQuote is set to true for all enter string values
        '/ (Autoquoting is placing quotations after the switch "commandname=the quoted string value"
        '/ and is done internally at execution time)


        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0)
            .Index = 0
            .DisplayName = "Target server"
            .InputControlType = InputControlTypeEnum.TextBox
            ' The server and scope fields repeat group numbers 9 and 76 and positions 4 and 6, so
            ' the same numbers appear on these fields in all three leaf branches.
            .SharedValuesGroupIndex = 9
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 4
        End With


        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1)
            .Index = 1
            ' Here the scope field is labelled Target scope, while the Scope branch labels its
            ' matching field Scope Address. Both carry group 76.
            .DisplayName = "Target scope"
            .SharedValuesGroupIndex = 76
            .InputControlType = InputControlTypeEnum.TextBox
            .IsRequired = True
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 6
        End With


        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2)
            .Index = 2
            .DisplayName = "Setting"
            ' This field is the only one in the collection with a ComboBoxItems list. It is
            ' required, sets no SharedValuesGroupIndex, and takes SyntaxPosition 9.
            .InputControlType = InputControlTypeEnum.TextAndComboBox
            .IsRequired = True
            .AutoQuote = True

            ' ReDim to upper bound 3 creates four entries, matching Count 4. Each entry pairs a
            ' label with a one-digit switch string: 0 and 1 for plain deactivate and activate, 2
            ' and 3 for the switched variants. The switch therefore always equals the entry's
            ' array index, so Item(2) carries "2".
            ReDim .ComboBoxItems.Item(3)
            .ComboBoxItems.Count = 4
            .ComboBoxItems.Item(0).DisplayName = "Deactivate"
            .ComboBoxItems.Item(0).Switch = "0"
            .ComboBoxItems.Item(1).DisplayName = "Activate"
            .ComboBoxItems.Item(1).Switch = "1"
            .ComboBoxItems.Item(2).DisplayName = "Deactivate and Mark as Switched"
            .ComboBoxItems.Item(2).Switch = "2"
            .ComboBoxItems.Item(3).DisplayName = "Activate and Mark as Switched"
            .ComboBoxItems.Item(3).Switch = "3"
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 9
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3)
            .Index = 3
            .DisplayName = "Help"
            ' The help entry keeps the last SyntaxPosition, 10, one past the setting's 9. It sets
            ' neither an input control nor AutoQuote.
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 10
        End With

    End Function

End Module
