''' <summary>
''' Builds the parameter form for adding an OSPF protocol filter. It holds a single required field
''' that can be typed or chosen from six preset protocol names, followed by help.
''' </summary>
Module Routing_IP_OSPF_Add_ProtoFilter
 Public Function InitializeNetshRoutingIPOSPFAddProtoFilterData() As MyCommandItemCollection
  Dim result As MyCommandItemCollection
  Dim cmdItem As MyCommandItem

  result.Count = 2
  ReDim result.Item(1)
  result.ExtractDataOfSelectedItemOnly = False
  result.IsEndOfBranch = True
  result.CurrentlySelectedItemIndex = -1
  result.ParentName = "Netsh routing IP OSPF Add ProtoFilter"
  '-------------------------------------------------------------------------------
  cmdItem.Index = 0 : cmdItem.DisplayName = "Filter" : cmdItem.Switch = "filter="
  ' In this document only this field uses TextAndComboBox; it pairs the text field with the
  ' ComboBoxItems list filled below.
  cmdItem.InputControlType = InputControlTypeEnum.TextAndComboBox : cmdItem.AutoQuote = True : cmdItem.IsRequired = True
  ' ComboBoxItems holds its own Count and Item array, kept in step the same way as the outer
  ' collection: Count 6 with upper bound 5. Each pair maps a label to the lower-case word placed
  ' into the command, for example NonDOD to nondod.
  cmdItem.ComboBoxItems.Count = 6 : ReDim cmdItem.ComboBoxItems.Item(5)
  cmdItem.ComboBoxItems.Item(0).DisplayName = "AutoStatic" : cmdItem.ComboBoxItems.Item(0).Switch = "autostatic"
  cmdItem.ComboBoxItems.Item(1).DisplayName = "Local" : cmdItem.ComboBoxItems.Item(1).Switch = "local"
  cmdItem.ComboBoxItems.Item(2).DisplayName = "RIP" : cmdItem.ComboBoxItems.Item(2).Switch = "rip"
  cmdItem.ComboBoxItems.Item(3).DisplayName = "SNMP" : cmdItem.ComboBoxItems.Item(3).Switch = "snmp"
  cmdItem.ComboBoxItems.Item(4).DisplayName = "NonDOD" : cmdItem.ComboBoxItems.Item(4).Switch = "nondod"
  cmdItem.ComboBoxItems.Item(5).DisplayName = "Static" : cmdItem.ComboBoxItems.Item(5).Switch = "static"
  cmdItem.ConcatenateTextValueToPrevText = True
  cmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : cmdItem.SyntaxPosition = 7
  result.Item(0) = cmdItem
  '-------------------------------------------------------------------------------
  cmdItem = New MyCommandItem
  ' Resetting with New on the line above also clears the combo list from the working structure, so
  ' the help entry has none. Help follows directly at position 8 because the form has a single
  ' field.
  cmdItem.Index = 1 : cmdItem.DisplayName = "Help" : cmdItem.Switch = "/?" : cmdItem.ExecuteOnDBLClick = True
  cmdItem.PermanentBgColor = globalHelpItemBackgroundColoR_ : cmdItem.IsHelpItem = True : cmdItem.SyntaxPosition = 8
  result.Item(1) = cmdItem
  '-------------------------------------------------------------------------------
  Return result
 End Function 'InitializeNetshRoutingIPOSPFAddProtoFilterData
End Module 'Routing_IP_OSPF_Add_ProtoFilter
