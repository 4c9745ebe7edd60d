''' <summary>
''' Builds the parameter form for adding an OSPF area. It holds one required, auto-quoted area ID
''' with the areaid= switch, and a help entry at a later syntax position.
''' </summary>
Module Routing_IP_OSPF_Add_Area
 Public Function InitializeNetshRoutingIPOSPFAddAreaData() As MyCommandItemCollection
  Dim result As MyCommandItemCollection
  Dim cmdItem As MyCommandItem

  ' Count is set before the ReDim here, the reverse of the menu-level files. The order has no
  ' effect as long as Count equals the upper bound plus one, here 2 for bound 1.
  result.Count = 2
  ReDim result.Item(1)
  result.ExtractDataOfSelectedItemOnly = False
  result.IsEndOfBranch = True
  result.CurrentlySelectedItemIndex = -1
  result.ParentName = "Netsh routing IP OSPF Add Area"
  '-------------------------------------------------------------------------------
  cmdItem.Index = 0 : cmdItem.DisplayName = "Area ID" : cmdItem.Switch = "areaid="
  cmdItem.InputControlType = InputControlTypeEnum.TextBox : cmdItem.AutoQuote = True : cmdItem.IsRequired = True : cmdItem.ConcatenateTextValueToPrevText = True
  cmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : cmdItem.SyntaxPosition = 7
  result.Item(0) = cmdItem
  '-------------------------------------------------------------------------------
  cmdItem = New MyCommandItem
  ' The preceding New resets the working structure, so the area ID settings such as IsRequired and
  ' AutoQuote do not leak into the help entry.
  cmdItem.Index = 1 : cmdItem.DisplayName = "Help" : cmdItem.Switch = "/?" : cmdItem.ExecuteOnDBLClick = True
  cmdItem.PermanentBgColor = globalHelpItemBackgroundColoR_ : cmdItem.IsHelpItem = True : cmdItem.SyntaxPosition = 9
  result.Item(1) = cmdItem
  '-------------------------------------------------------------------------------
  Return result
 End Function 'InitializeNetshRoutingIPOSPFAddAreaData
End Module 'Routing_IP_OSPF_Add_Area
