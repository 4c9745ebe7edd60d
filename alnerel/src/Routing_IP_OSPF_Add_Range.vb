''' <summary>
''' Builds the parameter form for adding an OSPF address range: area ID, range address and range
''' mask, all required, then help at position 10.
''' </summary>
Module Routing_IP_OSPF_Add_Range
 Public Function InitializeNetshRoutingIPOSPFAddRangeData() As MyCommandItemCollection
  Dim result As MyCommandItemCollection
  Dim cmdItem As MyCommandItem

  result.Count = 4
  ' Four slots at indices 0 to 3, matching Count 4.
  ReDim result.Item(3)
  result.ExtractDataOfSelectedItemOnly = False
  result.IsEndOfBranch = True
  result.CurrentlySelectedItemIndex = -1
  result.ParentName = "Netsh routing IP OSPF Add Range"
  '-------------------------------------------------------------------------------
  cmdItem.Index = 0 : cmdItem.DisplayName = "Area ID" : cmdItem.Switch = "areaid="
  ' The area ID is auto-quoted and its value is joined to the previous text through
  ' ConcatenateTextValueToPrevText.
  cmdItem.InputControlType = InputControlTypeEnum.TextBox : cmdItem.AutoQuote = True : cmdItem.IsRequired = True : cmdItem.ConcatenateTextValueToPrevText = True
  cmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : cmdItem.SyntaxPosition = 7
  result.Item(0) = cmdItem
  '-------------------------------------------------------------------------------
  cmdItem = New MyCommandItem
  ' The range address sets no AutoQuote, unlike the area ID above, but still joins its value to
  ' the previous text.
  cmdItem.Index = 1 : cmdItem.DisplayName = "Range IP Address" : cmdItem.Switch = "range="
  cmdItem.InputControlType = InputControlTypeEnum.TextBox : cmdItem.IsRequired = True : cmdItem.ConcatenateTextValueToPrevText = True
  cmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : cmdItem.SyntaxPosition = 8
  result.Item(1) = cmdItem
  '-------------------------------------------------------------------------------
  cmdItem = New MyCommandItem
  ' The mask sets no Switch, AutoQuote or ConcatenateTextValueToPrevText, so it keeps the defaults
  ' left by New MyCommandItem for all three. Its position 9 places it directly after the range
  ' address.
  cmdItem.Index = 2 : cmdItem.DisplayName = "Range Mask" : cmdItem.InputControlType = InputControlTypeEnum.TextBox : cmdItem.IsRequired = True
  cmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : cmdItem.SyntaxPosition = 9
  result.Item(2) = cmdItem
  '-------------------------------------------------------------------------------
  cmdItem = New MyCommandItem
  cmdItem.Index = 3 : cmdItem.DisplayName = "Help" : cmdItem.Switch = "/?" : cmdItem.ExecuteOnDBLClick = True
  cmdItem.PermanentBgColor = globalHelpItemBackgroundColoR_ : cmdItem.IsHelpItem = True : cmdItem.SyntaxPosition = 10
  result.Item(3) = cmdItem
  '-------------------------------------------------------------------------------
  Return result
 End Function 'InitializeNetshRoutingIPOSPFAddRangeData
End Module 'Routing_IP_OSPF_Add_Range
