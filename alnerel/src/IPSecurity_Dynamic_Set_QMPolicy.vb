''' <summary>
''' Fills the five-entry parameter list for the quick mode policy node, index 2 under the same
''' parent as the main mode and config nodes, reached through the fixed indexes 9, 1, 3 and 2 under
''' parentIndeX_. Name and security methods are free-text boxes. Soft and PFS Group are combo boxes
''' whose entries pair a shown label with a switch value. A help entry closes the list, the tree is
''' filled in place, and Nothing is returned.
''' </summary>
Module IPSecurity_Dynamic_Set_QMPolicy

    Public Function InitializeNetshIPSecurityDynamicSetQMPolicyData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        '----------------------------------------------------------------------------------------------------------------------------
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).SubCommandsCollection.Item(2).SubCommandsCollection
            ' Count 5 must agree with ReDim .Item(4), which gives indexes 0 to 4.
            .Count = 5
            ReDim .Item(4)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh IPSecurity Dynamic Set QMPolicy"

            .Item(0).Index = 0
            .Item(0).DisplayName = "Name"
            .Item(0).Switch = "name="
            .Item(0).InputControlType = InputControlTypeEnum.TextBox
            .Item(0).AutoQuote = True
            .Item(0).IsRequired = True
            .Item(0).ConcatenateTextValueToPrevText = True
            .Item(0).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(0).SyntaxPosition = 7

            .Item(1).Index = 1
            .Item(1).DisplayName = "Soft"
            .Item(1).Switch = "soft="
            .Item(1).InputControlType = InputControlTypeEnum.ComboBox
            ' Each combo list is sized the same way as the outer list: upper bound 1 gives two
            ' slots, so Count is 2; for PFS Group, bound 4 gives five slots with Count 5.
            ReDim .Item(1).ComboBoxItems.Item(1)
            .Item(1).ComboBoxItems.Count = 2
            ' DisplayName is the label the list shows and Switch is the text paired with it, so
            ' the entry labelled Yes carries yes for soft=.
            .Item(1).ComboBoxItems.Item(0).DisplayName = "No"
            .Item(1).ComboBoxItems.Item(0).Switch = "no"
            .Item(1).ComboBoxItems.Item(1).DisplayName = "Yes"
            .Item(1).ComboBoxItems.Item(1).Switch = "yes"
            .Item(1).ConcatenateTextValueToPrevText = True
            .Item(1).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(1).SyntaxPosition = 8

            .Item(2).Index = 2
            .Item(2).DisplayName = "PFS Group"
            .Item(2).Switch = "pfsgroup="
            ' Unlike the text boxes, neither combo box sets AutoQuote; its values are the fixed
            ' switch words below, such as grp1 for Group1.
            .Item(2).InputControlType = InputControlTypeEnum.ComboBox
            ReDim .Item(2).ComboBoxItems.Item(4)
            .Item(2).ComboBoxItems.Count = 5
            .Item(2).ComboBoxItems.Item(0).DisplayName = "Group1"
            .Item(2).ComboBoxItems.Item(0).Switch = "grp1"
            .Item(2).ComboBoxItems.Item(1).DisplayName = "Group2"
            .Item(2).ComboBoxItems.Item(1).Switch = "grp2"
            .Item(2).ComboBoxItems.Item(2).DisplayName = "Group3"
            .Item(2).ComboBoxItems.Item(2).Switch = "grp3"
            .Item(2).ComboBoxItems.Item(3).DisplayName = "GroupMM"
            .Item(2).ComboBoxItems.Item(3).Switch = "grpmm"
            .Item(2).ComboBoxItems.Item(4).DisplayName = "NoPFS"
            .Item(2).ComboBoxItems.Item(4).Switch = "nopfs"
            .Item(2).ConcatenateTextValueToPrevText = True
            .Item(2).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(2).SyntaxPosition = 9

            .Item(3).Index = 3
            .Item(3).DisplayName = "QM Security Methods"
            .Item(3).Switch = "qmsecmethods="
            .Item(3).InputControlType = InputControlTypeEnum.TextBox
            .Item(3).AutoQuote = True
            .Item(3).ConcatenateTextValueToPrevText = True
            .Item(3).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(3).SyntaxPosition = 10

            '================================================================================
            '- INSERT HELP FOR THIS ITEM ---------------------------------------------------

            .Item(4).Index = 4
            .Item(4).DisplayName = "Help"
            .Item(4).Switch = "?"
            .Item(4).ExecuteOnDBLClick = True
            .Item(4).PermanentBgColor = globalHelpItemBackgroundColoR_
            .Item(4).IsHelpItem = True
            ' Help sits at position 11, one past qmsecmethods= at 10, and is the only entry with
            ' IsHelpItem set.
            .Item(4).SyntaxPosition = 11

        End With

        Return Nothing

    End Function

End Module
