''' <summary>
''' Builds the parameter form for deleting an OSPF interface, with help after three required fields:
''' an interface name that can be browsed from network adapters, an address and a subnet mask. Each
''' field has its own switch. Fields are built one at a time in a reused working structure. That
''' structure is reset with New between fields and copied into the array in index order.
''' </summary>
Module Routing_IP_OSPF_Delete_Interface
 Public Function InitializeNetshRoutingIPOSPFDeleteInterfaceData() As MyCommandItemCollection
  Dim result As MyCommandItemCollection
  Dim cmdItem As MyCommandItem

  result.Count = 4
  ' Four slots at indices 0 to 3, so Count is 4.
  ReDim result.Item(3)
  result.ExtractDataOfSelectedItemOnly = False
  result.IsEndOfBranch = True
  result.CurrentlySelectedItemIndex = -1
  result.ParentName = "Netsh routing IP OSPF Delete Interface"
  '-------------------------------------------------------------------------------
  cmdItem.Index = 0 : cmdItem.DisplayName = "Interface Name" : cmdItem.Switch = "name="
  ' Shares group index 43 with the other interface-name fields in this document, and is the only
  ' field here with a browse dialog.
  cmdItem.SharedValuesGroupIndex = 43 : cmdItem.InputControlType = InputControlTypeEnum.TextBox : cmdItem.AutoQuote = True : cmdItem.BrowseDialogType = BrowseDialogTypeStruct.NicName
  cmdItem.IsRequired = True : cmdItem.ConcatenateTextValueToPrevText = True
  cmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : cmdItem.SyntaxPosition = 7
  result.Item(0) = cmdItem
  '-------------------------------------------------------------------------------
  cmdItem = New MyCommandItem
  cmdItem.Index = 1 : cmdItem.DisplayName = "Address" : cmdItem.Switch = "addr="
  cmdItem.InputControlType = InputControlTypeEnum.TextBox : cmdItem.AutoQuote = True : cmdItem.IsRequired = True : cmdItem.ConcatenateTextValueToPrevText = True
  cmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : cmdItem.SyntaxPosition = 8
  result.Item(1) = cmdItem
  '-------------------------------------------------------------------------------
  cmdItem = New MyCommandItem
  ' Unlike the masks in the range and route-filter forms, this mask has its own mask= switch and
  ' is joined to the previous text like the fields above it.
  cmdItem.Index = 2 : cmdItem.DisplayName = "Subnet Mask" : cmdItem.Switch = "mask="
  cmdItem.InputControlType = InputControlTypeEnum.TextBox : cmdItem.AutoQuote = True : cmdItem.IsRequired = True : cmdItem.ConcatenateTextValueToPrevText = True
  cmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : cmdItem.SyntaxPosition = 9
  result.Item(2) = cmdItem
  '-------------------------------------------------------------------------------
  cmdItem = New MyCommandItem
  ' Help at position 10 follows the three fields at 7, 8 and 9.
  cmdItem.Index = 3 : cmdItem.DisplayName = "Help" : cmdItem.Switch = "/?" : cmdItem.ExecuteOnDBLClick = True
  cmdItem.PermanentBgColor = globalHelpItemBackgroundColoR_ : cmdItem.IsHelpItem = True : cmdItem.SyntaxPosition = 10
  result.Item(3) = cmdItem
  '-------------------------------------------------------------------------------
  Return result
 End Function 'InitializeNetshRoutingIPOSPFDeleteInterfaceData
End Module 'Routing_IP_OSPF_Delete_Interface
