''' <summary>
''' Fills the "Single" leaf, element 0 of the collection that InitializeDSGETGroup sets up, with 13
''' argument items, writing each field in place through the full path from
''' ADCommandsVirtualListviewTrEE_. InitializeDSGETGroup calls this after labelling element 0 and
''' before labelling element 1, so the two-element array already exists. The items overlap the
''' Multiple leaf's connection, mode and format items but add Member Of, Members and Expand. Index
''' follows the array slot, and SyntaxPosition runs from 4 to 16.
''' </summary>
Module DSGET_Group_Single_Declarations
 Public Function InitializeDSGETGroupSingle(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
  ' The Count of 13 matches New MyCommandItem(12) {} below, whose indices run 0 through 12.
  ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Count = 13
  ' These are the same leaf settings as the Multiple collection: ExtractDataOfSelectedItemOnly
  ' False, IsEndOfBranch True, and -1 as a selection index outside 0..12.
  ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
  ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.IsEndOfBranch = True
  ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.CurrentlySelectedItemIndex = -1
  ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.ParentName = "DSGET Group"
  ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item = New MyCommandItem(12) {}
  ' The group DN is the only required item. It has no Switch and takes quoted free text at
  ' SyntaxPosition 4.
  With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0)
   .DisplayName = "Group DN"
   .Index = 0
   .InputControlType = InputControlTypeEnum.TextBox
   .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
   .AutoQuote = True
   .SyntaxPosition = 4
   .IsRequired = True
  End With
  With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1)
   ' Member Of and Members name each other in ExclusiveList as "-members-" and "-memberof-", each
   ' the other's switch followed by a dash. This is the same form Server and Domain use with "-d-"
   ' and "-s-".
   .DisplayName = "Member Of"
   .Switch = "-memberof"
   .ExclusiveList = "-members-"
   .Index = 1
   .InputControlType = InputControlTypeEnum.CheckBox
   .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
   .SyntaxPosition = 5
  End With
  With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2)
   .DisplayName = "Members"
   .Switch = "-members"
   .ExclusiveList = "-memberof-"
   .Index = 2
   .InputControlType = InputControlTypeEnum.CheckBox
   .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
   .SyntaxPosition = 6
  End With
  With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3)
   ' Expand has no ExclusiveList, so it is not tied to either membership switch.
   .DisplayName = "Expand"
   .Switch = "-expand"
   .Index = 3
   .InputControlType = InputControlTypeEnum.CheckBox
   .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
   .SyntaxPosition = 7
  End With
  With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4)
   ' Connection items 4 through 7 reuse SharedValuesGroupIndex 68 to 71, the numbers the Multiple
   ' leaf gives its Server, Domain, User and Password items. Quiet Mode reuses 72.
   .DisplayName = "Server"
   .Switch = "-s"
   .Index = 4
   .SharedValuesGroupIndex = 68
   .InputControlType = InputControlTypeEnum.TextBox
   .ExclusiveList = "-d-"
   .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
   .AutoQuote = True
   .SyntaxPosition = 8
  End With
  With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5)
   .DisplayName = "Domain"
   .Switch = "-d"
   .Index = 5
   .SharedValuesGroupIndex = 69
   .InputControlType = InputControlTypeEnum.TextBox
   .ExclusiveList = "-s-"
   .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
   .AutoQuote = True
   .SyntaxPosition = 9
  End With
  With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(6)
   ' User keeps the Users browse dialog, and Password keeps IsPassword and AutoQuote, matching the
   ' Multiple leaf.
   .DisplayName = "Connect as User"
   .Switch = "-u"
   .Index = 6
   .SharedValuesGroupIndex = 70
   .BrowseDialogType = BrowseDialogTypeStruct.Users
   .InputControlType = InputControlTypeEnum.TextBox
   .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
   .AutoQuote = True
   .SyntaxPosition = 10
  End With
  With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(7)
   .DisplayName = "Password"
   .Switch = "-p"
   .Index = 7
   .SharedValuesGroupIndex = 71
   .InputControlType = InputControlTypeEnum.TextBox
   .IsPassword = True
   .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
   .AutoQuote = True
   .SyntaxPosition = 11
  End With
  With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(8)
   ' Here Continuous Mode, Quiet Mode, List Output and the format ComboBox take colour group 2,
   ' whereas the Multiple leaf puts the same items in group 5.
   .DisplayName = "Continuous Mode"
   .Switch = "-c"
   .Index = 8
   .InputControlType = InputControlTypeEnum.CheckBox
   .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
   .SyntaxPosition = 12
  End With
  With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(9)
   .DisplayName = "Quiet Mode"
   .Switch = "-q"
   .Index = 9
   .SharedValuesGroupIndex = 72
   .InputControlType = InputControlTypeEnum.CheckBox
   .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
   .SyntaxPosition = 13
  End With
  With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(10)
   .DisplayName = "List Output"
   .Switch = "-l"
   .Index = 10
   .InputControlType = InputControlTypeEnum.CheckBox
   .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
   .SyntaxPosition = 14
  End With
  With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(11)
   .DisplayName = "Input/Output Format"
   ' Switch is empty because the three ComboBox entries carry -uc, -uco and -uci. Count = 3 agrees
   ' with the array of upper bound 2, which is created before the entries are filled.
   .Switch = ""
   .Index = 11
   .InputControlType = InputControlTypeEnum.ComboBox
   .ForceTextValueColorToSwitchColor = True
   .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
   .SyntaxPosition = 15
   .ComboBoxItems.Item = New MyComboBoxItemStruct(2) {}
   .ComboBoxItems.Count = 3
   .ComboBoxItems.Item(0).DisplayName = "UC"
   .ComboBoxItems.Item(0).Switch = "-uc"
   .ComboBoxItems.Item(1).DisplayName = "UCO"
   .ComboBoxItems.Item(1).Switch = "-uco"
   .ComboBoxItems.Item(2).DisplayName = "UCI"
   .ComboBoxItems.Item(2).Switch = "-uci"
  End With
  With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(12)
   ' Help closes the list at SyntaxPosition 16 with "/?". It is marked for double-click execution
   ' and as the help item, and sets no InputControlType.
   .DisplayName = "Help"
   .Switch = "/?"
   .Index = 12
   .ExecuteOnDBLClick = True
   .IsHelpItem = True
   .PermanentBgColor = globalHelpItemBackgroundColoR_
   .SyntaxPosition = 16
  End With
 End Function
End Module
