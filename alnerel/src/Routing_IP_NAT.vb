''' <summary>
''' Builds the menu level under the NAT entry as a collection of eight command items, each with a
''' label, a longer name and the word placed into the command. Add, Delete, Dump, Set and Show each
''' get a child collection by calling another module's initializer, so the whole subtree below this
''' level exists as soon as this function returns. Install and Uninstall are leaves with no
''' children. Help has no FullName and no child collection.
''' </summary>
Module Routing_IP_NAT
 Public Function InitializeNetshRoutingIPNATData() As MyCommandItemCollection
  Dim result As MyCommandItemCollection
  ' ReDim with upper bound 7 allocates indices 0 through 7, which is eight slots, so Count is set
  ' to 8 on the next line; the two must change together when an entry is added or removed.
  ReDim result.Item(7)
  result.Count = 8
  result.ExtractDataOfSelectedItemOnly = True
  ' -1 means no entry starts selected. This menu level sets ExtractDataOfSelectedItemOnly True and
  ' leaves IsEndOfBranch unset, while the parameter-level collections below do the opposite.
  result.CurrentlySelectedItemIndex = -1
  result.ParentName = "Netsh Routing IP"
  '-------------------------------------------------------------------------------
  result.Item(0).DisplayName = "Add" : result.Item(0).FullName = "Add Configuration Entry" : result.Item(0).Switch = "add" : result.Item(0).SyntaxPosition = 5 : result.Item(0).Index = 0 : result.Item(0).SubCommandsCollection = Routing_IP_NAT_Add.InitializeNetshRoutingIPNATAddData
  result.Item(1).DisplayName = "Delete" : result.Item(1).FullName = "Delete Configuration Entry" : result.Item(1).Switch = "delete" : result.Item(1).SyntaxPosition = 5 : result.Item(1).Index = 1 : result.Item(1).SubCommandsCollection = Routing_IP_NAT_Delete.InitializeNetshRoutingIPNATDeleteData
  ' Dump runs on double-click, and its submenu offers an optional output file. Install and
  ' Uninstall also run on double-click and are marked as leaves.
  result.Item(2).DisplayName = "Dump" : result.Item(2).FullName = "Display Configuration Script" : result.Item(2).Switch = "dump" : result.Item(2).SyntaxPosition = 5 : result.Item(2).Index = 2 : result.Item(2).ExecuteOnDBLClick = True : result.Item(2).SubCommandsCollection = Routing_IP_NAT_Dump.InitializeNetshRoutingIPNATDumpData
  result.Item(3).DisplayName = "Install" : result.Item(3).FullName = "Install the Routing Protocol Under IP" : result.Item(3).Switch = "install" : result.Item(3).SyntaxPosition = 5 : result.Item(3).Index = 3 : result.Item(3).ExecuteOnDBLClick = True : result.Item(3).IsLeaf = True
  result.Item(4).DisplayName = "Set" : result.Item(4).FullName = "Set Configuration Entry" : result.Item(4).Switch = "set" : result.Item(4).SyntaxPosition = 5 : result.Item(4).Index = 4 : result.Item(4).SubCommandsCollection = Routing_IP_NAT_Set.InitializeNetshRoutingIPNATSetData
  result.Item(5).DisplayName = "Show" : result.Item(5).FullName = "Show Configuration Information" : result.Item(5).Switch = "show" : result.Item(5).SyntaxPosition = 5 : result.Item(5).Index = 5 : result.Item(5).SubCommandsCollection = Routing_IP_NAT_Show.InitializeNetshRoutingIPNATShowData
  result.Item(6).DisplayName = "Uninstall" : result.Item(6).FullName = "Remove the Routing Protocol Under IP" : result.Item(6).Switch = "uninstall" : result.Item(6).SyntaxPosition = 5 : result.Item(6).Index = 6 : result.Item(6).ExecuteOnDBLClick = True : result.Item(6).IsLeaf = True
  ' Help sits at SyntaxPosition 6, one past the verbs, and uses the bare switch ? rather than the
  ' /? used by the parameter-level help entries.
  result.Item(7).DisplayName = "Help" : result.Item(7).Switch = "?" : result.Item(7).SyntaxPosition = 6 : result.Item(7).Index = 7 : result.Item(7).ExecuteOnDBLClick = True
  '-------------------------------------------------------------------------------
  Return result
 End Function 'InitializeNetshRoutingIPNATData
End Module 'Routing_IP_NAT
