'start of generated code
Module DSGET_Server_Declarations
    Public Function InitializeDSGETServer(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        ' Three items, matching the array with an upper bound of 2 assigned below; this node is
        ' slot 4 of the same collection whose slot 8 holds the Quota node.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Count = 3
        ' These flags are the reverse of the Quota leaf: this node is a branch, and each of its
        ' items gets its own subtree.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.ExtractDataOfSelectedItemOnly = True
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.IsEndOfBranch = False
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.ParentName = "DSGET Server"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item = New MyCommandItem(2) {}
        ' Each item here has a Description rather than a Switch or input control, and all three
        ' share SyntaxPosition 3.
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0)
          .DisplayName = "Properties"
          .Description = "Display the properties of a domain controller defined in the directory"
          .Index = 0
          .SyntaxPosition = 3

        End With
        ' Each item is filled in before its subtree initializer is called, and every initializer
        ' receives the same parentIndeX_, so all three work within one top-level entry.
        DSGET_Server_DomainController_Declarations.InitializeDSGETServerDomainController(parentIndeX_)
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1)
          .DisplayName = "Top obj owner"
          .Description = "Display a sorted list of the security principals (such as users, computers, security groups, and inetOrgPersons) that own the largest number of directory objects across all directory partitions on the server and the number of directory objects that they own"
          .Index = 1
          .SyntaxPosition = 3

        End With
        DSGET_Server_topobjowner_Declarations.InitializeDSGETServerTopObjOwner(parentIndeX_)
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2)
          .DisplayName = "Dir partitions"
          .Description = "diplay the distinguished names of the directory partitions on a domain controller "
          .Index = 2
          .SyntaxPosition = 3

        End With
        DSGET_Server_DirPartiton_Declarations.InitializeDSGETServerDirPartitions(parentIndeX_)
    End Function
End Module
'end of generated code
