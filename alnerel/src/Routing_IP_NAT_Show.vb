''' <summary>
''' Builds the two-entry level under Show for NAT. Global is a leaf that runs on double-click.
''' Interface links to the parameter collection from Routing_IP_NAT_Show_Interface, which is called
''' here, so that child exists as soon as this function returns.
''' </summary>
Module Routing_IP_NAT_Show
 Public Function InitializeNetshRoutingIPNATShowData() As MyCommandItemCollection
  Dim result As MyCommandItemCollection
  ' Upper bound 1 gives two slots, which matches Count = 2 on the next line.
  ReDim result.Item(1)
  result.Count = 2
  result.ExtractDataOfSelectedItemOnly = True
  result.CurrentlySelectedItemIndex = -1
  result.ParentName = "Netsh Routing IP NAT Show"
  '-------------------------------------------------------------------------------
  result.Item(0).DisplayName = "Global" : result.Item(0).FullName = "global parameters for Network Address Translation (NAT)" : result.Item(0).Switch = "global" : result.Item(0).SyntaxPosition = 6 : result.Item(0).Index = 0 : result.Item(0).ExecuteOnDBLClick = True : result.Item(0).IsLeaf = True
  result.Item(1).DisplayName = "Interface" : result.Item(1).FullName = "Network Address Translation (NAT) parameters for the specified interface" : result.Item(1).Switch = "interface" : result.Item(1).SyntaxPosition = 6 : result.Item(1).Index = 1 : result.Item(1).SubCommandsCollection = Routing_IP_NAT_Show_Interface.InitializeNetshRoutingIPNATShowInterfaceData
  '-------------------------------------------------------------------------------
  Return result
 End Function 'InitializeNetshRoutingIPNATShowData
End Module 'Routing_IP_NAT_Show
