''' <summary>
''' Builds the two-way branch at
''' ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2),
''' a collection holding a "Single" entry and a "Multiple" entry. Each entry is labelled first, and
''' then the matching leaf initializer is called to fill that entry's own SubCommandsCollection. The
''' array must therefore be allocated before either call, because both callees write into its
''' elements.
''' </summary>
Module DSGET_Group_Definitions
 Public Function InitializeDSGETGroup(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
  ' Count must agree with the array created below: New MyCommandItem(1) {} has upper bound 1, so
  ' it holds elements 0 and 1, two in all.
  ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.Count = 2
  ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.ExtractDataOfSelectedItemOnly = True
  ' This level is False while both leaf collections set True; ExtractDataOfSelectedItemOnly is
  ' likewise the opposite of the leaves' setting.
  ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.IsEndOfBranch = False
  ' -1 lies outside the valid item indices 0..1.
  ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.CurrentlySelectedItemIndex = -1
  ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.ParentName = "DSGET Group"
  ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.Item = New MyCommandItem(1) {}
  ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).DisplayName = "Single"
  ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).Index = 0
  ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SyntaxPosition = 3
  ' This runs only after Item(0)'s fields are set. The callee fills Item(0).SubCommandsCollection
  ' with 13 items starting at SyntaxPosition 4, just after this entry's 3.
  Call DSGET_Group_Single_Declarations.InitializeDSGETGroupSingle(parentIndeX_)
  ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).DisplayName = "Multiple"
  ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).Index = 1
  ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SyntaxPosition = 3
  Call DSGET_Group_Multiple_Declarations.InitializeDSGETGroupMultiple(parentIndeX_)
 End Function
End Module
