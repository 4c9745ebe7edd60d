''' <summary>
''' Builds the parameter form for adding an OSPF route filter. It holds a required filter address
''' with the filter= switch, a required mask with no switch of its own, and help.
''' </summary>
Module Routing_IP_OSPF_Add_RouteFilter
 Public Function InitializeNetshRoutingIPOSPFAddRouteFilterData() As MyCommandItemCollection
  Dim result As MyCommandItemCollection
  Dim cmdItem As MyCommandItem

  result.Count = 3
  ' Upper bound 2 gives three slots, matching Count 3.
  ReDim result.Item(2)
  result.ExtractDataOfSelectedItemOnly = False
  result.IsEndOfBranch = True
  result.CurrentlySelectedItemIndex = -1
  result.ParentName = "Netsh routing IP OSPF Add RouteFilter"
  '-------------------------------------------------------------------------------
  cmdItem.Index = 0 : cmdItem.DisplayName = "FilterIP" : cmdItem.Switch = "filter="
  cmdItem.InputControlType = InputControlTypeEnum.TextBox : cmdItem.AutoQuote = True : cmdItem.IsRequired = True : cmdItem.ConcatenateTextValueToPrevText = True
  cmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : cmdItem.SyntaxPosition = 7
  result.Item(0) = cmdItem
  '-------------------------------------------------------------------------------
  cmdItem = New MyCommandItem
  ' Unlike the address entry, the mask is auto-quoted but sets neither Switch nor
  ' ConcatenateTextValueToPrevText, so both stay at the defaults left by the preceding New.
  cmdItem.Index = 1 : cmdItem.DisplayName = "FilterMask" : cmdItem.InputControlType = InputControlTypeEnum.TextBox : cmdItem.AutoQuote = True : cmdItem.IsRequired = True
  cmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : cmdItem.SyntaxPosition = 8
  result.Item(1) = cmdItem
  '-------------------------------------------------------------------------------
  cmdItem = New MyCommandItem
  cmdItem.Index = 2 : cmdItem.DisplayName = "Help" : cmdItem.Switch = "/?" : cmdItem.ExecuteOnDBLClick = True
  cmdItem.PermanentBgColor = globalHelpItemBackgroundColoR_ : cmdItem.IsHelpItem = True : cmdItem.SyntaxPosition = 9
  result.Item(2) = cmdItem
  '-------------------------------------------------------------------------------
  Return result
 End Function 'InitializeNetshRoutingIPOSPFAddRouteFilterData
End Module 'Routing_IP_OSPF_Add_RouteFilter
