''' <summary>
''' Builds the parameter form for adding an OSPF neighbor: four required text fields for interface
''' name, address, neighbor address and priority, then help. Each field goes through the same steps.
''' It sets index, label and switch, then input options, then color and syntax position. It is
''' stored into the array, and the working structure is reset with New before the next field.
''' </summary>
Module Routing_IP_OSPF_Add_Neighbor
 Public Function InitializeNetshRoutingIPOSPFAddNeighborData() As MyCommandItemCollection
  Dim result As MyCommandItemCollection
  Dim cmdItem As MyCommandItem

  ' Five entries at indices 0 to 4, so the ReDim uses upper bound 4.
  result.Count = 5
  ReDim result.Item(4)
  result.ExtractDataOfSelectedItemOnly = False
  result.IsEndOfBranch = True
  result.CurrentlySelectedItemIndex = -1
  result.ParentName = "Netsh routing IP OSPF Add Neighbor"
  '-------------------------------------------------------------------------------
  cmdItem.Index = 0 : cmdItem.DisplayName = "Interface Name" : cmdItem.Switch = "name="
  ' Only the interface name joins shared-values group 43 and gets the adapter browse dialog; the
  ' other three fields are plain text boxes.
  cmdItem.SharedValuesGroupIndex = 43 : cmdItem.InputControlType = InputControlTypeEnum.TextBox : cmdItem.AutoQuote = True : cmdItem.BrowseDialogType = BrowseDialogTypeStruct.NicName
  cmdItem.IsRequired = True : cmdItem.ConcatenateTextValueToPrevText = True
  cmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : cmdItem.SyntaxPosition = 7
  result.Item(0) = cmdItem
  '-------------------------------------------------------------------------------
  cmdItem = New MyCommandItem
  ' Syntax positions run 7, 8, 9 and 10 for the four fields in array order, with help at 11.
  ' Inserting a field means renumbering both Index and SyntaxPosition of every entry after it.
  cmdItem.Index = 1 : cmdItem.DisplayName = "Address" : cmdItem.Switch = "addr="
  cmdItem.InputControlType = InputControlTypeEnum.TextBox : cmdItem.AutoQuote = True : cmdItem.IsRequired = True : cmdItem.ConcatenateTextValueToPrevText = True
  cmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : cmdItem.SyntaxPosition = 8
  result.Item(1) = cmdItem
  '-------------------------------------------------------------------------------
  cmdItem = New MyCommandItem
  cmdItem.Index = 2 : cmdItem.DisplayName = "Neighbor Address" : cmdItem.Switch = "nbraddr="
  cmdItem.InputControlType = InputControlTypeEnum.TextBox : cmdItem.AutoQuote = True : cmdItem.IsRequired = True : cmdItem.ConcatenateTextValueToPrevText = True
  cmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : cmdItem.SyntaxPosition = 9
  result.Item(2) = cmdItem
  '-------------------------------------------------------------------------------
  cmdItem = New MyCommandItem
  ' Priority is auto-quoted and required like the address fields, so it is typed as free text with
  ' no combo list of values.
  cmdItem.Index = 3 : cmdItem.DisplayName = "Neighbor Priority" : cmdItem.Switch = "nbrprio="
  cmdItem.InputControlType = InputControlTypeEnum.TextBox : cmdItem.AutoQuote = True : cmdItem.IsRequired = True : cmdItem.ConcatenateTextValueToPrevText = True
  cmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : cmdItem.SyntaxPosition = 10
  result.Item(3) = cmdItem
  '-------------------------------------------------------------------------------
  cmdItem = New MyCommandItem
  cmdItem.Index = 4 : cmdItem.DisplayName = "Help" : cmdItem.Switch = "/?" : cmdItem.ExecuteOnDBLClick = True
  cmdItem.PermanentBgColor = globalHelpItemBackgroundColoR_ : cmdItem.IsHelpItem = True : cmdItem.SyntaxPosition = 11
  result.Item(4) = cmdItem
  '-------------------------------------------------------------------------------
  Return result
 End Function 'InitializeNetshRoutingIPOSPFAddNeighborData
End Module 'Routing_IP_OSPF_Add_Neighbor
