''' <summary>
''' Builds the parameter form for deleting an OSPF area, laid out like the add-area form. It holds
''' one required, auto-quoted area ID with the areaid= switch, and a help entry.
''' </summary>
Module Routing_IP_OSPF_Delete_Area
 Public Function InitializeNetshRoutingIPOSPFDeleteAreaData() As MyCommandItemCollection
  Dim result As MyCommandItemCollection
  Dim cmdItem As MyCommandItem

  result.Count = 2
  ' Upper bound 1 gives the two slots counted on the line above.
  ReDim result.Item(1)
  result.ExtractDataOfSelectedItemOnly = False
  result.IsEndOfBranch = True
  result.CurrentlySelectedItemIndex = -1
  result.ParentName = "Netsh routing IP OSPF Delete Area"
  '-------------------------------------------------------------------------------
  cmdItem.Index = 0 : cmdItem.DisplayName = "Area ID" : cmdItem.Switch = "areaid="
  cmdItem.InputControlType = InputControlTypeEnum.TextBox : cmdItem.AutoQuote = True : cmdItem.IsRequired = True : cmdItem.ConcatenateTextValueToPrevText = True
  cmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : cmdItem.SyntaxPosition = 7
  result.Item(0) = cmdItem
  '-------------------------------------------------------------------------------
  cmdItem = New MyCommandItem
  ' The preceding New clears the area ID settings before the help entry is built, so fields like
  ' IsRequired and AutoQuote do not carry over.
  cmdItem.Index = 1 : cmdItem.DisplayName = "Help" : cmdItem.Switch = "/?" : cmdItem.ExecuteOnDBLClick = True
  ' Help is at position 9 while the only field is at 7, the same numbering as the add-area form.
  cmdItem.PermanentBgColor = globalHelpItemBackgroundColoR_ : cmdItem.IsHelpItem = True : cmdItem.SyntaxPosition = 9
  result.Item(1) = cmdItem
  '-------------------------------------------------------------------------------
  Return result
 End Function 'InitializeNetshRoutingIPOSPFDeleteAreaData
End Module 'Routing_IP_OSPF_Delete_Area
