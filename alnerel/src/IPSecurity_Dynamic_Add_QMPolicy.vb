''' <summary>
''' Fills the seven parameters of the quick mode policy entry, slot 1 of the Add list: a name, the
''' security methods, three PFS settings and two SA lifetimes. Each parameter is built in a local
''' MyCommandItem and then stored into its slot of a seven-slot array, so the array must be created
''' before any slot is assigned. The PFS group choices come from a module-level list that
''' PFSGroupList builds when the module is first used, and item4 reuses it on every call.
''' </summary>
Module IPSecurity_Dynamic_Add_QMPolicy
    ''' <summary>
    ''' Fills the seven parameters for adding a quick mode policy, at the path ending
    ''' Item(0).Item(1). The Add list calls this after slot 1 of its array exists and has its name
    ''' and switch. The function returns Nothing and works by writing into the tree.
    ''' </summary>
    ''' <summary>
    ''' The PFS group choices, built when the module is first used.
    ''' </summary>
    Private globalPFS_Group_combobox_ As MyComboBoxItemsStruct = PFSGroupList()

    ''' <summary>
    ''' Builds the four PFS group choices. The first IncrementComboIndex call, with both arguments
    ''' True, runs before any entry is added. Each SetComboBoxData then takes its index from a fresh
    ''' IncrementComboIndex(False, False) call, so the entries take their indexes from that counter
    ''' in the order Group1, Group2, Group3, GroupMM.
    ''' </summary>
    Private Function PFSGroupList() As MyComboBoxItemsStruct
        Dim list As New MyComboBoxItemsStruct
        IncrementComboIndex(True, True)
        SetComboBoxData(list, "Group1", "grp1", IncrementComboIndex(False, False))
        SetComboBoxData(list, "Group2", "grp2", IncrementComboIndex(False, False))
        SetComboBoxData(list, "Group3", "grp3", IncrementComboIndex(False, False))
        SetComboBoxData(list, "GroupMM", "grpmm", IncrementComboIndex(False, False))
        Return list
    End Function

    Function InitializeNetshIPSecurityDynamicAddQMPolicyData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        ' Count 7 matches the upper bound 6 of the array on the next line, and both must change
        ' together when a parameter is added or removed.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Count = 7
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item = New MyCommandItem(6) {}
        ' This list sets ExtractDataOfSelectedItemOnly to False and marks IsEndOfBranch. The Add
        ' list above it sets the flag True instead, while the Delete policy lists use this same
        ' pair.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.IsEndOfBranch = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.ParentName = "Netsh IPSecurity Dynamic Add QMPolicy"

        Dim item0 As New MyCommandItem
        With item0
            .Index = 0
            .DisplayName = "Name"
            ' The name uses TextboxOnlySwitch, while every other parameter in this list uses
            ' Switch.
            .TextboxOnlySwitch = "name="
            .InputControlType = InputControlTypeEnum.TextBox
            .IsRequired = True
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Most parameters sit at SyntaxPosition 7; only qmsecmethods in item1 uses 8.
            .SyntaxPosition = 7
        End With
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0) = item0

        Dim item1 As New MyCommandItem
        With item1
            .Index = 1
            .DisplayName = "Quick Mode policy actions"
            .Switch = "qmsecmethods="
            .InputControlType = InputControlTypeEnum.TextBox
            .IsRequired = True
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 8

        End With
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1) = item1

        Dim item2 As New MyCommandItem
        With item2
            .Index = 2
            .DisplayName = "PFS Group"
            .Switch = "pfs="
            .InputControlType = InputControlTypeEnum.ComboBox
            ' Three slots for three choices, so Count on the next line must equal the upper bound
            ' 2 plus one.
            .ComboBoxItems.Item = New MyComboBoxItemStruct(2) {}
            .ComboBoxItems.Count = 3
            .ComboBoxItems.Item(0).DisplayName = "None"
            .ComboBoxItems.Item(0).Switch = "none"

            .ComboBoxItems.Item(1).DisplayName = "medium (Modular Exponentiation (MODP))"
            .ComboBoxItems.Item(1).Switch = "medium"

            .ComboBoxItems.Item(2).DisplayName = "custom (Elliptic Curve Cryptography (ECC))"
            .ComboBoxItems.Item(2).Switch = "custom"
            .ConcatenateTextValueToPrevText = True
            ' Entry 0, None, is the default.
            .ComboBoxItems.DefaultItemIndex = 0
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7

        End With
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2) = item2

        Dim item3 As New MyCommandItem
        With item3
            .Index = 3
            .DisplayName = "Use PFS"
            .Switch = "usepfs="
            .InputControlType = InputControlTypeEnum.ComboBox
            ' Reuses the shared yesNoCombO_ choice list rather than building a new one, and the
            ' next line picks its entry 1 as the default.
            .ComboBoxItems = yesNoCombO_
            .ComboBoxItems.DefaultItemIndex = 1
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7

        End With
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3) = item3

        Dim item4 As New MyCommandItem
        With item4
            .Index = 4
            .DisplayName = "Perfect Forward Secrecy Group"
            .Switch = "pfsgroup="
            .InputControlType = InputControlTypeEnum.ComboBox
            ' Points at the module-level list from PFSGroupList, so the four group choices are not
            ' rebuilt on each call. Unlike item2 and item3, this entry sets no DefaultItemIndex.
            .ComboBoxItems = globalPFS_Group_combobox_
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
            ' The dependency string names the usepfs switch that item3 sets up, tying this group
            ' choice to the Use PFS entry.
            .DependencyPolicies = "usepfs^1^1"
        End With
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4) = item4

        Dim item5 As New MyCommandItem
        With item5
            .Index = 5
            .DisplayName = "SA lifetime (Qm Seconds)"
            .Switch = "qmsalifetimeseconds="
            ' Both lifetimes, seconds here and kilobytes in item6, are required, auto-quoted text
            ' boxes, and this module checks no range on the value typed.
            .InputControlType = InputControlTypeEnum.TextBox
            .IsRequired = True
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5) = item5

        Dim item6 As New MyCommandItem
        With item6
            .Index = 6
            .DisplayName = "SA lifetime (Qm KBytes)"
            .Switch = "qmsalifetimekbytes="
            .InputControlType = InputControlTypeEnum.TextBox
            .IsRequired = True
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With
        ' Slot 6 is the last of the seven slots, and writing to any slot past it would throw
        ' IndexOutOfRangeException.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(6) = item6

    End Function
End Module
