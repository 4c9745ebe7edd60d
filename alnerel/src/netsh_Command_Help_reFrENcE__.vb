''' <summary>
''' Fills two leaf parameter lists in the shared NetCommandsVirtualListviewTrEE_ tree, one list per
''' module: the main mode policy options and the quick mode policy options of the dynamic add
''' commands. Both functions walk the same index path from the given parent entry (sub-item 9, then
''' 1, then 0) and differ only in the final child, which is 0 for MMPolicy and 1 for QMPolicy. Each
''' function sizes that child's item array and marks it as a branch end with no selection. It then
''' sets each item's label, switch text, input control, colour and syntax position. Every node on
''' the path must already exist before either function is called, because each statement indexes
''' straight through it.
''' </summary>
Module IPSecurity_Dynamic_Add_MMPolicy
    ''' <summary>
    ''' parentIndeX_ picks the top-level entry, and every later index is fixed. If the tree layout
    ''' above this node changes, the literal path must be updated in every statement of both
    ''' functions.
    ''' </summary>
    Public Function InitializeNetshIPSecurityDynamicAddMMPolicyData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        ' Count is kept equal to the length of the array created on the next line. New
        ' MyCommandItem(5) gives an upper bound, not a length, so it makes six slots, indices 0 to
        ' 5, one for each With block below.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Count = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item = New MyCommandItem(5) {}
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.IsEndOfBranch = True
        ' -1 lies outside the valid range 0 to 5, so at start no item of this list is referenced
        ' as selected.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.ParentName = "Netsh IPSecurity Dynamic Add MMPolicy"
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection
            With .Item(0)
                ' Index repeats the item's array position. Keep the two equal if items are
                ' reordered or inserted.
                .Index = 0
                .DisplayName = "Name"
                .Switch = "name="
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                ' Only the name item sets IsRequired. The other parameters in this list leave it
                ' at its default.
                .IsRequired = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                ' SyntaxPosition rises by one per item, from 7 for name to 12 for help. An item
                ' inserted in the middle needs every later position shifted to keep the sequence
                ' unbroken.
                .SyntaxPosition = 7
            End With
            With .Item(1)
                .Index = 1
                .DisplayName = "Quick Modes Per Main Mode"
                .Switch = "qmpermm="
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 8
            End With
            With .Item(2)
                .Index = 2
                .DisplayName = "MM Life Time (Minutes)"
                .Switch = "mmlifetime="
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 9
            End With
            With .Item(3)
                .Index = 3
                .DisplayName = "Soft SA Expiration Time (Minutes)"
                .Switch = "softsaexpirationtime="
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 10
            End With
            With .Item(4)
                .Index = 4
                .DisplayName = "MM Security Methods"
                .Switch = "mmsecmethods="
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 11
            End With
            ' The help item sets no InputControlType and no AutoQuote. It carries the /? switch,
            ' uses the help colour instead of the group colour, and is flagged to run on
            ' double-click.
            With .Item(5)
                .Index = 5
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 12
            End With
        End With
    End Function
End Module
''' <summary>
''' Uses the same setup as the module above, but targets sibling child 1 of the same node, which
''' holds four options plus help.
''' </summary>
Module IPSecurity_Dynamic_Add_QMPolicy
    Public Function InitializeNetshIPSecurityDynamicAddQMPolicyData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        ' Five slots: New MyCommandItem(4) has upper bound 4, giving indices 0 to 4 to match this
        ' Count.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Count = 5
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item = New MyCommandItem(4) {}
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.IsEndOfBranch = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.ParentName = "Netsh IPSecurity Dynamic Add QMPolicy"
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection
            With .Item(0)
                .Index = 0
                .DisplayName = "Name"
                .Switch = "name="
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .IsRequired = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With
            With .Item(1)
                .Index = 1
                .DisplayName = "Soft"
                .Switch = "soft="
                ' Unlike the text-box items, the combo-box items here do not set AutoQuote.
                .InputControlType = InputControlTypeEnum.ComboBox
                ' The combo entries are a separate array whose Count must match its length. Bound
                ' 1 gives two entries, so Count is 2.
                .ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
                .ComboBoxItems.Count = 2
                ' Each entry pairs a shown label with its own switch text, here "No" with "no" and
                ' "Yes" with "yes". The two fields are set independently, so an edit must change
                ' both.
                .ComboBoxItems.Item(0).DisplayName = "No" : .ComboBoxItems.Item(0).Switch = "no"
                .ComboBoxItems.Item(1).DisplayName = "Yes" : .ComboBoxItems.Item(1).Switch = "yes"
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 8
            End With
            With .Item(2)
                .Index = 2
                .DisplayName = "PFS Group"
                .Switch = "pfsgroup="
                .InputControlType = InputControlTypeEnum.ComboBox
                ' Bound 4 gives the five PFS choices, indexed 0 to 4, and Count is set to 5 to
                ' match.
                .ComboBoxItems.Item = New MyComboBoxItemStruct(4) {}
                .ComboBoxItems.Count = 5
                .ComboBoxItems.Item(0).DisplayName = "Group1" : .ComboBoxItems.Item(0).Switch = "grp1"
                .ComboBoxItems.Item(1).DisplayName = "Group2" : .ComboBoxItems.Item(1).Switch = "grp2"
                .ComboBoxItems.Item(2).DisplayName = "Group3" : .ComboBoxItems.Item(2).Switch = "grp3"
                ' Labels and switch texts differ in form, for example GroupMM maps to grpmm and
                ' NoPFS to nopfs. A new group needs both fields, plus a larger array and Count.
                .ComboBoxItems.Item(3).DisplayName = "GroupMM" : .ComboBoxItems.Item(3).Switch = "grpmm"
                .ComboBoxItems.Item(4).DisplayName = "NoPFS" : .ComboBoxItems.Item(4).Switch = "nopfs"
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 9
            End With
            With .Item(3)
                .Index = 3
                .DisplayName = "QM Security Methods"
                .Switch = "qmsecmethods="
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                ' The options take positions 7 to 10 here, one fewer than in the MM list, because
                ' this list has four options instead of five.
                .SyntaxPosition = 10
            End With
            ' The help item closes the list at SyntaxPosition 11, one past the last option, and is
            ' set up the same way as the MM help item.
            With .Item(4)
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
