''' <summary>
''' Builds the parameter form for adding an OSPF virtual interface. It holds a required transit area
''' ID and a required virtual neighbor ID, each auto-quoted with its own switch, then help. Its
''' ParentName uses the command word virtif rather than the display label of the menu entry that
''' links here.
''' </summary>
Module Routing_IP_OSPF_Add_VirtInterface
 Public Function InitializeNetshRoutingIPOSPFAddVirtInterfaceData() As MyCommandItemCollection
  Dim result As MyCommandItemCollection
  Dim cmdItem As MyCommandItem

  result.Count = 3
  ' Three slots at indices 0 to 2, matching Count 3.
  ReDim result.Item(2)
  result.ExtractDataOfSelectedItemOnly = False
  result.IsEndOfBranch = True
  result.CurrentlySelectedItemIndex = -1
  result.ParentName = "Netsh routing IP OSPF Add virtif"
  '-------------------------------------------------------------------------------
  cmdItem.Index = 0 : cmdItem.DisplayName = "Transit Area ID" : cmdItem.Switch = "transareaid="
  cmdItem.InputControlType = InputControlTypeEnum.TextBox : cmdItem.AutoQuote = True : cmdItem.IsRequired = True : cmdItem.ConcatenateTextValueToPrevText = True
  cmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : cmdItem.SyntaxPosition = 7
  result.Item(0) = cmdItem
  '-------------------------------------------------------------------------------
  cmdItem = New MyCommandItem
  ' Positions 7 and 8 place the two IDs in array order, with help following at 9.
  cmdItem.Index = 1 : cmdItem.DisplayName = "Virtual Neighbor ID" : cmdItem.Switch = "virtnbrid="
  cmdItem.InputControlType = InputControlTypeEnum.TextBox : cmdItem.AutoQuote = True : cmdItem.IsRequired = True : cmdItem.ConcatenateTextValueToPrevText = True
  cmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : cmdItem.SyntaxPosition = 8
  result.Item(1) = cmdItem
  '-------------------------------------------------------------------------------
  cmdItem = New MyCommandItem
  cmdItem.Index = 2 : cmdItem.DisplayName = "Help" : cmdItem.Switch = "/?" : cmdItem.ExecuteOnDBLClick = True
  cmdItem.PermanentBgColor = globalHelpItemBackgroundColoR_ : cmdItem.IsHelpItem = True : cmdItem.SyntaxPosition = 9
  result.Item(2) = cmdItem
  '-------------------------------------------------------------------------------
  Return result
 End Function 'InitializeNetshRoutingIPOSPFAddVirtInterfaceData
End Module 'Routing_IP_OSPF_Add_VirtInterface
