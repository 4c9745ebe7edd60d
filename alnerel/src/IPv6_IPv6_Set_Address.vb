''' <summary>
''' Defines the parameter list for the ipv6 set address command by filling a node inside the shared
''' NetCommandsVirtualListviewTrEE_ tree in place. It walks from the entry at parentIndeX_ down the
''' fixed child path 8, 6, 9, 0 and works on that node's sub-command collection. It sizes the
''' collection for seven entries and marks it as a branch end with no selection. It then fills each
''' slot through a With block: six argument entries followed by a help entry. The function returns a
''' newly created MyCommandItemCollection, and the populated entries stay in the tree rather than in
''' that returned value.
''' </summary>
Module IPv6_IPv6_Set_Address
  Public Function InitializeNetshInterfaceIPv6IPv6SetAddressData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
    ' Every statement here repeats the same child path, so the tree must already hold nodes at 8,
    ' 6, 9 and 0 below parentIndeX_. An index out of range anywhere along that path throws before
    ' any field is written.
    NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(0).SubCommandsCollection.Count = 7
    ' Count is 7 and the array is created with upper bound 6, which gives exactly the seven slots,
    ' 0 through 6, that the With blocks below fill. Adding or removing an entry means changing
    ' both values together.
    NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(0).SubCommandsCollection.Item = New MyCommandItem(6) {}
    NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(0).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
    NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(0).SubCommandsCollection.IsEndOfBranch = True
    ' -1 marks that no entry in this list is selected yet.
    NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(0).SubCommandsCollection.CurrentlySelectedItemIndex = - 1
    NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(0).SubCommandsCollection.ParentName = "Netsh Interface IPv6 Set Address"
    With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0)
      ' Index repeats the slot number, so each entry carries its own position in the array.
      .Index = 0
      .DisplayName = "Interface"
      .Switch= "interface="
      .InputControlType= InputControlTypeEnum.TextBox
      .IsRequired= True
      .AutoQuote= True
      .SharedValuesGroupIndex = 43
      .BrowseDialogType = BrowseDialogTypeStruct.NicName
       .ConcatenateTextValueToPrevText= True
      .PermanentBgColor= globalItemGroup_1_BackgroundColoR_
      ' SyntaxPosition runs from 7 to 13 across the seven entries in array order. The builder
      ' functions in the other modules reach the same 7 by incrementing 6 before first use.
      .SyntaxPosition = 7
    End With
    With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1)
      .Index = 1
      .DisplayName = "IPv6 Address"
      .Switch= "address="
      .InputControlType= InputControlTypeEnum.TextBox
      .AutoQuote= True
       .ConcatenateTextValueToPrevText = True
      .IsRequired= True
      .PermanentBgColor= globalItemGroup_1_BackgroundColoR_
      .SyntaxPosition = 8
    End With
    With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2)
      .Index = 2
      .DisplayName = "Type"
      .Switch= "type="
      .InputControlType= InputControlTypeEnum.TextAndComboBox
      .AutoQuote= True
       .ConcatenateTextValueToPrevText = True
      .PermanentBgColor= globalItemGroup_1_BackgroundColoR_
      ' The two presets need the array's upper bound of 1 and Count of 2 to stay in step, and each
      ' slot is written by a literal index.
      .ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
      .ComboBoxItems.Count = 2
      .ComboBoxItems.Item(0).DisplayName = "Unicast"
      .ComboBoxItems.Item(0).Switch = "unicast"
      .ComboBoxItems.Item(1).DisplayName = "Anycast"
      .ComboBoxItems.Item(1).Switch = "anycast"
      .SyntaxPosition = 9
    End With
    With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3)
      .Index = 3
      .DisplayName = "Valid Life Time"
      .Switch= "validlifetime="
      .InputControlType= InputControlTypeEnum.TextAndComboBox
      .ComboBoxItems.Item = New MyComboBoxItemStruct(0) {}
      .ComboBoxItems.Count = 1
      ' Here the single combo slot is addressed through IncrementComboIndex rather than a literal
      ' 0. The (True, True) call comes first, and each later (False, True) call returns the slot
      ' used for the write. With a one-element array, both returned indices must be 0 or the write
      ' throws.
      IncrementComboIndex(True, True)
      .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Infinite"
      .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "infinite"
      .AutoQuote= True
       .ConcatenateTextValueToPrevText = True
      .PermanentBgColor= globalItemGroup_1_BackgroundColoR_
      .SyntaxPosition = 10
    End With
    With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4)
      .Index = 4
      .DisplayName = "Preferred Life Time"
      .Switch= "preferredlifetime="
      .InputControlType= InputControlTypeEnum.TextAndComboBox
      .ComboBoxItems.Item = New MyComboBoxItemStruct(0) {}
      .ComboBoxItems.Count = 1
      ' This uses the same IncrementComboIndex sequence as the Valid Life Time entry, so the same
      ' one-slot rule applies.
      IncrementComboIndex(True, True)
      .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Infinite"
      .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "infinite"
      .AutoQuote= True
       .ConcatenateTextValueToPrevText = True
      .PermanentBgColor= globalItemGroup_1_BackgroundColoR_
      .SyntaxPosition = 11
    End With
    With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5)
      .Index = 5
      .DisplayName = "Store"
      .Switch= "store="
      .InputControlType= InputControlTypeEnum.TextAndComboBox
      .AutoQuote= True
       .ConcatenateTextValueToPrevText = True
      .PermanentBgColor= globalItemGroup_1_BackgroundColoR_
      ' The Store presets map a readable label to the literal switch value, active or persistent,
      ' written at slots 0 and 1.
      .ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
      .ComboBoxItems.Count = 2
      .ComboBoxItems.Item(0).DisplayName = "Until Next Boot (Active)"
      .ComboBoxItems.Item(0).Switch = "active"
      .ComboBoxItems.Item(1).DisplayName = "Persistent"
      .ComboBoxItems.Item(1).Switch = "persistent"
      .SyntaxPosition = 12
    End With
    ' The help entry sets no InputControlType or AutoQuote. Its bare ? switch runs on double-click
    ' and takes the help background colour instead of the group colour.
    With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(0).SubCommandsCollection.Item(6)
      .Index = 6
      .DisplayName = "Help"
      .Switch= "?"
      .ExecuteOnDBLClick = True
      .PermanentBgColor= globalHelpItemBackgroundColoR_
      .IsHelpItem= True
      .SyntaxPosition = 13
    End With
    ' The value returned is a fresh instance and not the tree node filled above.
    Return New  MyCommandItemCollection
  End Function
End Module
