''' <summary>
''' Builds a new collection on each call that describes the fields of the OSPF add interface
''' command: four required text fields and a help entry. One cmdItem is filled and stored in its
''' slot of result. It is then replaced with New before the next entry is filled. The collection is
''' marked as the end of a branch and opens with nothing selected. It keeps no state of its own, so
''' it needs no setup and can be called repeatedly.
''' </summary>
Module Routing_IP_OSPF_Add_Interface
 ''' <summary>
 ''' Four required fields in command-line order: name at 7, area ID at 8, address at 9, mask at 10,
 ''' then help at 11.
 ''' </summary>
 Public Function InitializeNetshRoutingIPOSPFAddInterfaceData() As MyCommandItemCollection
  Dim result As MyCommandItemCollection
  Dim cmdItem As MyCommandItem

  ' Five entries: Count 5 with ReDim upper bound 4. Change both when adding a field.
  result.Count = 5
  ReDim result.Item(4)
  result.ExtractDataOfSelectedItemOnly = False
  result.IsEndOfBranch = True
  result.CurrentlySelectedItemIndex = -1
  result.ParentName = "Netsh routing IP OSPF Add Interface"
  '-------------------------------------------------------------------------------
  cmdItem.Index = 0 : cmdItem.DisplayName = "Interface Name" : cmdItem.Switch = "name="
  ' Group 43 and the NIC-name browse dialog match the other interface-name fields.
  cmdItem.SharedValuesGroupIndex = 43 : cmdItem.InputControlType = InputControlTypeEnum.TextBox : cmdItem.AutoQuote = True : cmdItem.IsRequired = True : cmdItem.BrowseDialogType = BrowseDialogTypeStruct.NicName
  ' The typed name is joined onto the name= switch text rather than standing apart from it.
  cmdItem.ConcatenateTextValueToPrevText = True
  cmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : cmdItem.SyntaxPosition = 7
  result.Item(0) = cmdItem
  '-------------------------------------------------------------------------------
  cmdItem = New MyCommandItem
  ' cmdItem was replaced with New just before this, so the shared group and browse dialog set on
  ' the name field stay off the area ID.
  cmdItem.Index = 1 : cmdItem.DisplayName = "Area ID" : cmdItem.Switch = "areaid="
  cmdItem.InputControlType = InputControlTypeEnum.TextBox : cmdItem.AutoQuote = True : cmdItem.IsRequired = True : cmdItem.ConcatenateTextValueToPrevText = True
  cmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : cmdItem.SyntaxPosition = 8
  result.Item(1) = cmdItem
  '-------------------------------------------------------------------------------
  cmdItem = New MyCommandItem
  cmdItem.Index = 2 : cmdItem.DisplayName = "Address" : cmdItem.Switch = "addr="
  cmdItem.InputControlType = InputControlTypeEnum.TextBox : cmdItem.AutoQuote = True : cmdItem.IsRequired = True : cmdItem.ConcatenateTextValueToPrevText = True
  cmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : cmdItem.SyntaxPosition = 9
  result.Item(2) = cmdItem
  '-------------------------------------------------------------------------------
  cmdItem = New MyCommandItem
  ' The mask keeps its own mask= switch, so it does not rely on following the address by position
  ' alone.
  cmdItem.Index = 3 : cmdItem.DisplayName = "Subnet Mask" : cmdItem.Switch = "mask="
  cmdItem.InputControlType = InputControlTypeEnum.TextBox : cmdItem.AutoQuote = True : cmdItem.IsRequired = True : cmdItem.ConcatenateTextValueToPrevText = True
  cmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : cmdItem.SyntaxPosition = 10
  result.Item(3) = cmdItem
  '-------------------------------------------------------------------------------
  cmdItem = New MyCommandItem
  ' Help's position must stay above the last parameter (10) so it ends the command.
  cmdItem.Index = 4 : cmdItem.DisplayName = "Help" : cmdItem.Switch = "/?" : cmdItem.ExecuteOnDBLClick = True
  cmdItem.PermanentBgColor = globalHelpItemBackgroundColoR_ : cmdItem.IsHelpItem = True : cmdItem.SyntaxPosition = 11
  ' Help is stored last, in the top slot 4, so array order and SyntaxPosition order agree: slots 0
  ' to 4 hold positions 7 to 11.
  result.Item(4) = cmdItem
  '-------------------------------------------------------------------------------
  Return result
 End Function 'InitializeNetshRoutingIPOSPFAddInterfaceData
End Module 'Routing_IP_OSPF_Add_Interface
