''' <summary>
''' Builds the five-entry menu level for the IPSecurity Dynamic Delete command inside the shared
''' command tree NetCommandsVirtualListviewTrEE_, under the node chosen by parentIndeX_. It sizes
''' the level, then fills each entry's display text, switch and syntax position. It hands the three
''' entries that take further arguments to their own initializers, which write into the same tree
''' beneath them.
''' </summary>
Module IPSecurity_Dynamic_Delete


    Public Function InitializeNetshIPSecurityDynamicDeleteData(ByVal parentIndeX_ As Int32) As MyCommandItemCollection
        ' ReDim without Preserve replaces the array with five empty slots (bounds 0 to 4), so it
        ' must run before any entry or child initializer writes into this level, or their work
        ' would be discarded.
        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4)

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection
            .Count = 5
            .ExtractDataOfSelectedItemOnly = True
            ' -1 lies outside the 0 to 4 range of entries, so no entry starts out selected.
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh IPSecurity Dynamic Delete"
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0)
            .DisplayName = "All"
            .FullName = "All Policies, Filters, and Actions"
            .Switch = "all"
            ' Every entry at this level shares position 6; the argument items filled in beneath
            ' them start at 7.
            .SyntaxPosition = 6
            .Index = 0
            ' "All" and "Help" get ExecuteOnDBLClick and no child initializer, so nothing is built
            ' beneath them.
            .ExecuteOnDBLClick = True
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1)
            .DisplayName = "MM policy"
            .FullName = "Main Mode Policy"
            .Switch = "mmpolicy"
            .SyntaxPosition = 6
            .Index = 1
        End With
        ' Called only after entry 1 is set, because the child initializer fills
        ' Item(1).SubCommandsCollection of this same level.
        InitializeNetshIPSecurityDynamicDeleteMMPolicyData(parentIndeX_)

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2)
            .DisplayName = "QM policy"
            .FullName = "Quick Mode Policy"
            .Switch = "qmpolicy"
            .SyntaxPosition = 6
            .Index = 2
        End With
        InitializeNetshIPSecurityDynamicDeleteQMPolicyData(parentIndeX_)

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3)
            .DisplayName = "Rule"
            .FullName = "Rule and Associated Filters"
            .Switch = "rule"
            .SyntaxPosition = 6
            .Index = 3
        End With
        InitializeNetshIPSecurityDynamicDeleteRuleData(parentIndeX_)
        '
        'Help
        '
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4)
            .DisplayName = "Help"
            .Switch = "?"
            .SyntaxPosition = 6
            .Index = 4
            .ExecuteOnDBLClick = True
        End With


    End Function

End Module
