''' <summary>
''' Fills the argument level under the QM policy entry of the Dynamic Delete menu, and is called by
''' the Delete initializer once that entry exists. The level holds a required Name combo box and a
''' Help item, and is marked as the end of its branch. Like the other levels, its item slots are
''' sized before any item is written.
''' </summary>
Module IPSecurity_Dynamic_Delete_QMPolicy


    Public Function InitializeNetshIPSecurityDynamicDeleteQMPolicyData(ByVal parentIndeX_ As Int32) As MyCommandItemCollection
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection
            .Count = 2

            ' The ReDim upper bound is Count minus one, giving slots 0 and 1.
            ReDim .Item(1)

            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            .ParentName = "Netsh IPSecurity Dynamic Delete QMPolicy"
        End With

        '
        'Name
        '
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0)
            .Index = 0
            .DisplayName = "Name"
            .TextboxOnlySwitch = "name="
            .InputControlType = InputControlTypeEnum.ComboBox
            .IsRequired = True
            ' One-slot combo list, so index 0 is the only index the IncrementComboIndex calls
            ' below can address without going out of bounds.
            ReDim .ComboBoxItems.Item(0)
            .ComboBoxItems.Count = 1
            IncrementComboIndex(True, True)
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "All Quick Mode Policies"
            ' This switch keeps a leading space, while the item's own prefix sits in
            ' TextboxOnlySwitch rather than in Switch.
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = " all"
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With

        '
        'Help
        '
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1)
            .Index = 1
            .DisplayName = "Help"
            .Switch = "?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            ' Position 8 puts Help directly after Name at 7.
            .SyntaxPosition = 8
        End With

    End Function

End Module
