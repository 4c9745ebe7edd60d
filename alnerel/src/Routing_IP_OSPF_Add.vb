''' <summary>
''' Builds the menu level under OSPF Add with eight entries. Seven entries link to child
''' collections, each produced by calling that object type's initializer; most of these initializers
''' appear below. The last entry is a Help item that runs on double-click. Unlike the NAT level,
''' only the virtual interface entry sets a FullName.
''' </summary>
Module Routing_IP_OSPF_Add
 Public Function InitializeNetshRoutingIPOSPFAddData() As MyCommandItemCollection
  Dim result As MyCommandItemCollection
  ' Upper bound 7 yields indices 0 to 7, the eight slots counted on the next line.
  ReDim result.Item(7)
  result.Count = 8
  result.ExtractDataOfSelectedItemOnly = True
  result.CurrentlySelectedItemIndex = -1
  result.ParentName = "Netsh Routing IP OSPF Add"
  '-------------------------------------------------------------------------------
  result.Item(0).DisplayName = "Area" : result.Item(0).Switch = "area" : result.Item(0).SyntaxPosition = 6 : result.Item(0).Index = 0 : result.Item(0).SubCommandsCollection = Routing_IP_OSPF_Add_Area.InitializeNetshRoutingIPOSPFAddAreaData
  result.Item(1).DisplayName = "Interface" : result.Item(1).Switch = "interface" : result.Item(1).SyntaxPosition = 6 : result.Item(1).Index = 1 : result.Item(1).SubCommandsCollection = Routing_IP_OSPF_Add_Interface.InitializeNetshRoutingIPOSPFAddInterfaceData
  result.Item(2).DisplayName = "Neighbor" : result.Item(2).Switch = "neighbor" : result.Item(2).SyntaxPosition = 6 : result.Item(2).Index = 2 : result.Item(2).SubCommandsCollection = Routing_IP_OSPF_Add_Neighbor.InitializeNetshRoutingIPOSPFAddNeighborData
  result.Item(3).DisplayName = "Protocol filter" : result.Item(3).Switch = "protofilter" : result.Item(3).SyntaxPosition = 6 : result.Item(3).Index = 3 : result.Item(3).SubCommandsCollection = Routing_IP_OSPF_Add_ProtoFilter.InitializeNetshRoutingIPOSPFAddProtoFilterData
  result.Item(4).DisplayName = "Range" : result.Item(4).Switch = "range" : result.Item(4).SyntaxPosition = 6 : result.Item(4).Index = 4 : result.Item(4).SubCommandsCollection = Routing_IP_OSPF_Add_Range.InitializeNetshRoutingIPOSPFAddRangeData
  result.Item(5).DisplayName = "Route filter" : result.Item(5).Switch = "routefilter" : result.Item(5).SyntaxPosition = 6 : result.Item(5).Index = 5 : result.Item(5).SubCommandsCollection = Routing_IP_OSPF_Add_RouteFilter.InitializeNetshRoutingIPOSPFAddRouteFilterData
  ' The label differs from the switch: the word placed into the command is virtif, while
  ' DisplayName and FullName give the longer form.
  result.Item(6).DisplayName = "Virt interface" : result.Item(6).FullName = "Virtual Interface" : result.Item(6).Switch = "virtif" : result.Item(6).SyntaxPosition = 6 : result.Item(6).Index = 6 : result.Item(6).SubCommandsCollection = Routing_IP_OSPF_Add_VirtInterface.InitializeNetshRoutingIPOSPFAddVirtInterfaceData
  ' Help shares SyntaxPosition 6 with the other entries and sets no SubCommandsCollection.
  result.Item(7).DisplayName = "Help" : result.Item(7).Switch = "?" : result.Item(7).SyntaxPosition = 6 : result.Item(7).Index = 7 : result.Item(7).ExecuteOnDBLClick = True
  '-------------------------------------------------------------------------------
  Return result
 End Function 'InitializeNetshRoutingIPOSPFAddData
End Module 'Routing_IP_OSPF_Add
