''' <summary>
''' Fills the four-entry Add list at Item(9).Item(1).Item(0), under the tree node chosen by
''' parentIndeX_: a main mode policy, a quick mode policy, a rule and a help entry. Each of the
''' first three entries gets its name, full name, switch and index, and then its own module is
''' called with the same parentIndeX_ to build the list beneath that entry. The function writes
''' straight into NetCommandsVirtualListviewTrEE_ and never assigns its return value, so callers get
''' Nothing.
''' </summary>
Module IPSecurity_Dynamic_Add
    Function InitializeNetshIPSecurityDynamicAddData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        ' The array must exist before any of the calls below, because each sub-initializer writes
        ' into Item(0).SubCommandsCollection.Item(n) and needs slot n to be there. Assigning a new
        ' array also discards any entries left from an earlier run. Upper bound 3 gives four
        ' slots, matching Count = 4 on the next line.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item = New MyCommandItem(3) {}
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Count = 4
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.ExtractDataOfSelectedItemOnly = True
        ' -1 lies outside the slot range 0 to 3, so the list starts with no entry selected.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.ParentName = "Netsh IPSecurity Dynamic Add"

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).DisplayName = "MM policy"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).FullName = "Main Mode Policy"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).Switch = "mmpolicy"
        ' All four entries share SyntaxPosition 6, the same value the Delete list gives its
        ' entries.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).Index = 0
        ' Builds the list beneath slot 0 only after that slot has been filled in above.
        IPSecurity_Dynamic_Add_MMPolicy.InitializeNetshIPSecurityDynamicAddMMPolicyData(parentIndeX_)

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).DisplayName = "QM policy"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).FullName = "Quick Mode Policy"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).Switch = "qmpolicy"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).Index = 1
        ' Fills the seven quick mode parameters under slot 1, which already exists because the
        ' array was created at the top.
        IPSecurity_Dynamic_Add_QMPolicy.InitializeNetshIPSecurityDynamicAddQMPolicyData(parentIndeX_)

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).DisplayName = "Rule"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).FullName = "Rule and Associated Filters"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).Switch = "rule"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).Index = 2
        ' Builds the rule's list under slot 2, using the same parentIndeX_ so it lands under the
        ' same node.
        IPSecurity_Dynamic_Add_Rule.InitializeNetshIPSecurityDynamicAddRuleData(parentIndeX_)

        ' The help entry has no FullName and no initializer call, so nothing is built beneath it.
        ' Of the four entries, only this one sets ExecuteOnDBLClick.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).DisplayName = "Help"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).Switch = "?"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).ExecuteOnDBLClick = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).Index = 3

    End Function
End Module
