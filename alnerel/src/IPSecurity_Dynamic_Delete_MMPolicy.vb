''' <summary>
''' Fills a two-entry, end-of-branch list for deleting main mode policies, at slot 1 beneath the
''' Delete list. The first entry is a required name chosen from a one-choice combo box that offers
''' all main mode policies, and the second is a help entry. Both are built in locals and stored
''' after the two-slot array is created.
''' </summary>
Module IPSecurity_Dynamic_Delete_MMPolicy
    Function InitializeNetshIPSecurityDynamicDeleteMMPolicyData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        ' Count 2 matches the two-slot array (upper bound 1) created on the next line.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Count = 2
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item = New MyCommandItem(1) {}
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.IsEndOfBranch = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.ParentName = "Netsh IPSecurity Dynamic Delete MMPolicy"

        Dim item1 As New MyCommandItem
        With item1
            .Index = 0
            .DisplayName = "Name"
            .TextboxOnlySwitch = "name="
            .InputControlType = InputControlTypeEnum.ComboBox
            .IsRequired = True
            .ComboBoxItems.Item = New MyComboBoxItemStruct(0) {}
            .ComboBoxItems.Count = 1
            ' The call with both arguments True comes first, and the next two lines take the slot
            ' index from further calls. The array holds only entry 0, so each of those calls must
            ' yield 0 or the write throws IndexOutOfRangeException.
            IncrementComboIndex(True, True)
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "All Main Mode Policies"
            ' The switch value keeps its leading space before all.
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = " all"

            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With
        ' The local named item1 carries Index 0 and goes into slot 0, while item0 below carries
        ' Index 1 and goes into slot 1.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0) = item1

        Dim item0 As New MyCommandItem
        With item0
            .Index = 1
            .DisplayName = "Help"
            .Switch = "?"
            .ExecuteOnDBLClick = True
            ' This help entry carries the help background color and IsHelpItem, unlike the help
            ' entries of the Add and Delete lists, and sits at SyntaxPosition 8.
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 8
        End With
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1) = item0

    End Function
End Module
