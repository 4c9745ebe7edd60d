''' <summary>
''' Builds the Dynamic Delete list from a quick mode policy entry and a help entry, then calls the
''' Delete QMPolicy module to fill its parameter list. Each entry is built in a local MyCommandItem
''' and stored into its slot only after the array has been created.
''' </summary>
Module IPSecurity_Dynamic_Delete
    ''' <summary>
    ''' Builds the Delete subcommand list at the path ending Item(9).Item(1).Item(1). The array has
    ''' two slots and the function returns Nothing, writing into the shared tree instead.
    ''' </summary>
    Function InitializeNetshIPSecurityDynamicDeleteData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        ' Count 2 must stay in step with the array's upper bound of 1 on the next line.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Count = 2
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item = New MyCommandItem(1) {}
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.ExtractDataOfSelectedItemOnly = True
        ' -1 is outside slots 0 and 1, so no entry starts selected.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.ParentName = "Netsh IPSecurity Dynamic Delete"

        Dim item0 As New MyCommandItem
        With item0
            .Index = 0
            .DisplayName = "QMPolicy"
            .FullName = "QuickMode Policies"
            .Switch = "qmpolicy"
            .SyntaxPosition = 6

        End With
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0) = item0
        ' Called after slot 0 is stored, with the same parentIndeX_, so it writes under the same
        ' tree node.
        IPSecurity_Dynamic_Delete_QMPolicy.InitializeNetshIPSecurityDynamicDeleteQMPolicyData(parentIndeX_)

        ' The help entry gets no initializer call, so nothing is built beneath it, and it is the
        ' only entry here that sets ExecuteOnDBLClick.
        Dim item1 As New MyCommandItem
        With item1
            .Index = 1
            .DisplayName = "Help"
            .Switch = "?"
            .SyntaxPosition = 6
            .ExecuteOnDBLClick = True
        End With
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1) = item1

    End Function
End Module
