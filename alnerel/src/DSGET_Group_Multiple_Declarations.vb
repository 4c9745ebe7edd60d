''' <summary>
''' Fills the "Multiple" leaf, element 1 of the collection that InitializeDSGETGroup sets up, with
''' 19 argument items. Each field is written in place through the full path from
''' ADCommandsVirtualListviewTrEE_, so InitializeDSGETGroup must already have allocated its
''' two-element array, and parentIndeX_ must select the same root entry. Each item carries a display
''' label, an optional switch, an input control kind and a colour group. Index matches the array
''' slot, and SyntaxPosition runs from 4 to 22 in slot order, continuing after the 3 given to this
''' entry.
''' </summary>
Module DSGET_Group_Multiple_Declarations
 Public Function InitializeDSGETGroupMultiple(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
  ' The Count of 19 matches the array below: New MyCommandItem(18) {} has indices 0 through 18.
  ' Changing one without the other leaves Count and the array out of step.
  ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Count = 19
  ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
  ' IsEndOfBranch True and ExtractDataOfSelectedItemOnly False are the reverse of the parent
  ' collection, which sets False and True.
  ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.IsEndOfBranch = True
  ' -1 is outside the 0..18 range of item indices, so it refers to no item.
  ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.CurrentlySelectedItemIndex = -1
  ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.ParentName = "DSGET Group"
  ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item = New MyCommandItem(18) {}
  ' The first item has no Switch and is the only one marked IsRequired. It takes quoted text at
  ' SyntaxPosition 4, right after the Single/Multiple choice at 3.
  With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0)
   .DisplayName = "Group DN(s)"
   .Index = 0
   .InputControlType = InputControlTypeEnum.TextBox
   .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
   .AutoQuote = True
   .SyntaxPosition = 4
   .IsRequired = True
  End With
  With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1)
   ' Items 1 through 6 are checkboxes that each add one switch, and all of them share colour group
   ' 2.
   .DisplayName = "Display DNs"
   .Switch = "-dn"
   .Index = 1
   .InputControlType = InputControlTypeEnum.CheckBox
   .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
   .SyntaxPosition = 5
  End With
  With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2)
   .DisplayName = "Display SAM IDs"
   .Switch = "-samid"
   .Index = 2
   .InputControlType = InputControlTypeEnum.CheckBox
   .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
   .SyntaxPosition = 6
  End With
  With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3)
   .DisplayName = "Display Security IDs"
   .Switch = "-sid"
   .Index = 3
   .InputControlType = InputControlTypeEnum.CheckBox
   .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
   .SyntaxPosition = 7
  End With
  With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4)
   .DisplayName = "Display Descriptions"
   .Switch = "-desc"
   .Index = 4
   .InputControlType = InputControlTypeEnum.CheckBox
   .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
   .SyntaxPosition = 8
  End With
  With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5)
   .DisplayName = "Display Security Group"
   .Switch = "-secgrp"
   .Index = 5
   .InputControlType = InputControlTypeEnum.CheckBox
   .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
   .SyntaxPosition = 9
  End With
  With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(6)
   .DisplayName = "Display Scope"
   .Switch = "-scope"
   .Index = 6
   .InputControlType = InputControlTypeEnum.CheckBox
   .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
   .SyntaxPosition = 10
  End With
  With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(7)
   .DisplayName = "Server"
   ' Server and Domain each list the other's switch, followed by a dash, in ExclusiveList ("-d-"
   ' here and "-s-" on Domain), so each names the other as exclusive.
   .Switch = "-s"
   .Index = 7
   ' SharedValuesGroupIndex 68 through 71 on Server, Domain, User and Password, and 72 on Quiet
   ' Mode, are the same numbers the Single leaf gives its matching items, so both leaves point to
   ' the same value groups.
   .SharedValuesGroupIndex = 68
   .InputControlType = InputControlTypeEnum.TextBox
   .ExclusiveList = "-d-"
   .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
   .AutoQuote = True
   .SyntaxPosition = 11
  End With
  With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(8)
   .DisplayName = "Domain"
   .Switch = "-d"
   .Index = 8
   .SharedValuesGroupIndex = 69
   .InputControlType = InputControlTypeEnum.TextBox
   .ExclusiveList = "-s-"
   .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
   .AutoQuote = True
   .SyntaxPosition = 12
  End With
  With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(9)
   .DisplayName = "Connect as User"
   .Switch = "-u"
   .Index = 9
   .SharedValuesGroupIndex = 70
   ' In this leaf only this item sets BrowseDialogType, using the Users kind.
   .BrowseDialogType = BrowseDialogTypeStruct.Users
   .InputControlType = InputControlTypeEnum.TextBox
   .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
   .AutoQuote = True
   .SyntaxPosition = 13
  End With
  With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(10)
   .DisplayName = "Password"
   .Switch = "-p"
   .Index = 10
   .SharedValuesGroupIndex = 71
   .InputControlType = InputControlTypeEnum.TextBox
   ' IsPassword is set only on this item. Like the other connection fields, it keeps AutoQuote.
   .IsPassword = True
   .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
   .AutoQuote = True
   .SyntaxPosition = 14
  End With
  With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(11)
   ' Continuous Mode has no SharedValuesGroupIndex, unlike Quiet Mode next to it.
   .DisplayName = "Continuous Mode"
   .Switch = "-c"
   .Index = 11
   .InputControlType = InputControlTypeEnum.CheckBox
   .PermanentBgColor = globalItemGroup_5_BackgroundColoR_
   .SyntaxPosition = 15
  End With
  With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(12)
   .DisplayName = "Quiet Mode"
   .Switch = "-q"
   .Index = 12
   .SharedValuesGroupIndex = 72
   .InputControlType = InputControlTypeEnum.CheckBox
   .PermanentBgColor = globalItemGroup_5_BackgroundColoR_
   .SyntaxPosition = 16
  End With
  With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(13)
   .DisplayName = "List Output"
   .Switch = "-l"
   .Index = 13
   .InputControlType = InputControlTypeEnum.CheckBox
   .PermanentBgColor = globalItemGroup_5_BackgroundColoR_
   .SyntaxPosition = 17
  End With
  With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(14)
   .DisplayName = "Input/Output Format"
   ' Switch is empty here because the three ComboBox entries below each carry their own switch:
   ' -uc, -uco or -uci. ForceTextValueColorToSwitchColor is set only on this item.
   .Switch = ""
   .Index = 14
   .InputControlType = InputControlTypeEnum.ComboBox
   .ForceTextValueColorToSwitchColor = True
   .PermanentBgColor = globalItemGroup_5_BackgroundColoR_
   .SyntaxPosition = 18
   ' Upper bound 2 gives three entries, matching ComboBoxItems.Count = 3. The array must exist
   ' before the Item(0..2) fields are written.
   .ComboBoxItems.Item = New MyComboBoxItemStruct(2) {}
   .ComboBoxItems.Count = 3
   .ComboBoxItems.Item(0).DisplayName = "UC"
   .ComboBoxItems.Item(0).Switch = "-uc"
   .ComboBoxItems.Item(1).DisplayName = "UCO"
   .ComboBoxItems.Item(1).Switch = "-uco"
   .ComboBoxItems.Item(2).DisplayName = "UCI"
   .ComboBoxItems.Item(2).Switch = "-uci"
  End With
  With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(15)
   ' Partition DN and the two quota checkboxes share colour group 3, separate from the display
   ' flags in group 2 and the mode and format items in group 5.
   .DisplayName = "Partition DN"
   .Switch = "-part"
   .Index = 15
   .InputControlType = InputControlTypeEnum.TextBox
   .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
   .AutoQuote = True
   .SyntaxPosition = 19
  End With
  With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(16)
   .DisplayName = "Display Quota Limit"
   .Switch = "-qlimit"
   .Index = 16
   .InputControlType = InputControlTypeEnum.CheckBox
   .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
   .SyntaxPosition = 20
  End With
  With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(17)
   .DisplayName = "Display Used Quota"
   .Switch = "-qused"
   .Index = 17
   .InputControlType = InputControlTypeEnum.CheckBox
   .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
   .SyntaxPosition = 21
  End With
  With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(18)
   ' The last item, at SyntaxPosition 22, is the help switch "/?". It sets no InputControlType and
   ' is the only item with ExecuteOnDBLClick and IsHelpItem.
   .DisplayName = "Help"
   .Switch = "/?"
   .Index = 18
   .ExecuteOnDBLClick = True
   .IsHelpItem = True
   .PermanentBgColor = globalHelpItemBackgroundColoR_
   .SyntaxPosition = 22
  End With
 End Function
End Module
