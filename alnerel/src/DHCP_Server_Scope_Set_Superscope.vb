' Fills the Superscope entry, slot 6 of the Set level, with five children: server and scope
' fields, a required superscope name, a required state chosen from two values, and a help entry.
' Flags are set, the child array is allocated, and each slot is filled through a With block on the
' same fixed path. The state slot allocates its own two-entry list. The Set level's initializer
' calls this last, after creating slot 6.
Option Strict Off
Option Explicit On
Module DHCP_Server_Scope_Set_Superscope

    Public Function InitializeNetshDHCPServerScopeSetSuperscopeData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        ' Count 5 matches the ReDim to upper bound 4 on the next line, which creates slots 0 to 4
        ' and drops anything an earlier call built there.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(6).SubCommandsCollection.Count = 5
        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(6).SubCommandsCollection.Item(4)
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(6).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        ' Like the Scope and State collections, this is a leaf with ExtractDataOfSelectedItemOnly
        ' False and a selection index of -1, so no child starts selected.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(6).SubCommandsCollection.IsEndOfBranch = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(6).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(6).SubCommandsCollection.ParentName = "Netsh DHCP Server Scope Set Superscope"

        '/By design, AutoQuote is set to true for all enter string values
        '/ (Autoquoting is placing quotations after the switch "commandname=the quoted string value"
        '/ and is done internally at execution time)


        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0)
            .Index = 0
            .DisplayName = "Target server"
            .InputControlType = InputControlTypeEnum.TextBox
            ' Group 9 and position 4 repeat the server field of the other two leaves. The scope
            ' field below likewise repeats group 76 and position 6.
            .SharedValuesGroupIndex = 9
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 4
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1)
            .Index = 1
            .DisplayName = "Target scope"
            .SharedValuesGroupIndex = 76
            .InputControlType = InputControlTypeEnum.TextBox
            .IsRequired = True
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 6
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2)

            .Index = 2
            ' Unlike the server and scope fields, the superscope name and the state field below
            ' set no SharedValuesGroupIndex. The name uses a plain text box at SyntaxPosition 9.
            .DisplayName = "Superscope Name"
            .InputControlType = InputControlTypeEnum.TextBox
            .IsRequired = True
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 9
        End With


        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(6).SubCommandsCollection.Item(3)
            .Index = 3
            .DisplayName = "State"
            .InputControlType = InputControlTypeEnum.TextAndComboBox
            .IsRequired = True
            .AutoQuote = True


            ' ReDim to upper bound 1 creates two entries to match Count 2. The switches "0" and
            ' "1" equal the entry indexes. The list holds only the two plain choices, without the
            ' switched variants 2 and 3 offered in the State branch.
            ReDim .ComboBoxItems.Item(1)
            .ComboBoxItems.Count = 2
            .ComboBoxItems.Item(0).DisplayName = "Deactivate"
            .ComboBoxItems.Item(0).Switch = "0"
            .ComboBoxItems.Item(1).DisplayName = "Activate"
            .ComboBoxItems.Item(1).Switch = "1"
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 10
        End With


        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(6).SubCommandsCollection.Item(4)
            ' SyntaxPosition runs 4, 6, 9, 10, 11 across the five slots, so the help entry again
            ' holds the highest value in its collection, one past the state's 10.
            .Index = 4
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 11
        End With

    End Function


End Module
