''' <summary>
''' Builds the parameter form for showing the NAT settings of one interface. It holds a required,
''' auto-quoted interface name, typed or picked from a network adapter browse dialog, plus a help
''' entry. Each entry is filled in a working structure and then stored into the array.
''' </summary>
Module Routing_IP_NAT_Show_Interface
 Public Function InitializeNetshRoutingIPNATShowInterfaceData() As MyCommandItemCollection
  Dim result As MyCommandItemCollection
  Dim cmdItem As MyCommandItem

  result.Count = 2
  ReDim result.Item(1)
  result.ExtractDataOfSelectedItemOnly = False
  ' Parameter levels set IsEndOfBranch True and ExtractDataOfSelectedItemOnly False, the opposite
  ' of menu levels such as Routing_IP_NAT_Show.
  result.IsEndOfBranch = True
  result.CurrentlySelectedItemIndex = -1
  result.ParentName = "Netsh routing IP NAT Show Interface"
  '-------------------------------------------------------------------------------
  cmdItem.Index = 0 : cmdItem.DisplayName = "Interface Name" : cmdItem.Switch = "name="
  ' Group index 43 is the same value used by the interface-name entries in the OSPF neighbor and
  ' delete-interface modules below.
  cmdItem.SharedValuesGroupIndex = 43 : cmdItem.InputControlType = InputControlTypeEnum.TextBox : cmdItem.BrowseDialogType = BrowseDialogTypeStruct.NicName
  cmdItem.AutoQuote = True : cmdItem.IsRequired = True : cmdItem.ConcatenateTextValueToPrevText = True
  cmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : cmdItem.SyntaxPosition = 7
  result.Item(0) = cmdItem
  '-------------------------------------------------------------------------------
  cmdItem = New MyCommandItem
  ' The New on the line above clears every field left over from the interface-name entry, such as
  ' SharedValuesGroupIndex and BrowseDialogType, so none of them carry into help. Item(0) keeps
  ' its values because a structure is copied when it is assigned.
  cmdItem.Index = 1 : cmdItem.DisplayName = "Help" : cmdItem.Switch = "/?" : cmdItem.ExecuteOnDBLClick = True
  cmdItem.PermanentBgColor = globalHelpItemBackgroundColoR_ : cmdItem.IsHelpItem = True : cmdItem.SyntaxPosition = 9
  result.Item(1) = cmdItem
  '-------------------------------------------------------------------------------
  Return result
 End Function 'InitializeNetshRoutingIPNATShowInterfaceData
End Module 'Routing_IP_NAT_Show_Interface
