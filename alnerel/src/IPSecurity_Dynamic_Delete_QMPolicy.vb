''' <summary>
''' Fills a two-entry, end-of-branch list for deleting quick mode policies, at slot 2 beneath the
''' Delete list. It holds a required name chosen from a one-choice combo box that offers all quick
''' mode policies, followed by a help entry. Both entries are built in locals and stored only after
''' the two-slot array exists.
''' </summary>
Module IPSecurity_Dynamic_Delete_QMPolicy
    Function InitializeNetshIPSecurityDynamicDeleteQMPolicyData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        ' Count 2 must stay in step with the array's upper bound of 1 on the next line.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.Count = 2
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.Item = New MyCommandItem(1) {}
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.IsEndOfBranch = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.ParentName = "Netsh IPSecurity Dynamic Delete QMPolicy"

        Dim item1 As New MyCommandItem
        With item1
            .Index = 0
            .DisplayName = "Name"
            .TextboxOnlySwitch = "name="
            .InputControlType = InputControlTypeEnum.ComboBox
            .IsRequired = True
            .ComboBoxItems.Item = New MyComboBoxItemStruct(0) {}
            .ComboBoxItems.Count = 1
            ' The index is read once and reused, so the display name and the switch land in the
            ' same entry. Because the array has a single slot, that index must be 0.
            Dim indeX As Integer = IncrementComboIndex(True)
            .ComboBoxItems.Item(indeX).DisplayName = "All Quick Mode Policies"
            ' The leading space in " all" is kept exactly as written.
            .ComboBoxItems.Item(indeX).Switch = " all"

            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0) = item1

        ' The local named item0 carries Index 1 and goes into slot 1, after item1 has filled slot
        ' 0. As with the main mode list, it is marked IsHelpItem with the help background color.
        Dim item0 As New MyCommandItem
        With item0
            .Index = 1
            .DisplayName = "Help"
            .Switch = "?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 8
        End With
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1) = item0
    End Function
End Module
