''' <summary>
''' Fills in the leaf node for the DSGET Quota command line with its thirteen options. That node is
''' reached from the top-level entry at parentIndeX_, then through child 1 and then child 8. The
''' code first sets the node's collection-level fields, then assigns a fresh 13-slot item array and
''' fills each slot in its own With block. Every item gets a display name, an Index equal to its
''' slot, a background colour from one of the global colour groups, and a SyntaxPosition that is
''' always its Index plus 3. The array must be assigned before any With block runs, because each
''' block indexes into it by slot number.
''' </summary>
Module DSGET_Quota_Declarations
    'start of generated code
    Public Function InitializeDSGETQuota(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        ' Count has to agree with the array assigned below: New MyCommandItem(12) gives an upper
        ' bound of 12, which means 13 slots, indices 0 through 12.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(8).SubCommandsCollection.Count = 13
        ' These two flags are set the opposite way from the DSGET Server node, which has subtree
        ' initializers for its items; here IsEndOfBranch is True and no item has children.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(8).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(8).SubCommandsCollection.IsEndOfBranch = True
        ' -1 lies outside the 0 to 12 slot range, so the node starts with no item selected.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(8).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(8).SubCommandsCollection.ParentName = "DSGET Quota"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(8).SubCommandsCollection.Item = New MyCommandItem(12) {}
        ' Slot 0 is the only item with no Switch and the only one marked IsRequired, and like the
        ' other free-text boxes it sets AutoQuote.
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(8).SubCommandsCollection.Item(0)
          .DisplayName = "Object DN(s)"
          .Index = 0
          .InputControlType = InputControlTypeEnum.TextBox
          .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
          .AutoQuote = True
          .SyntaxPosition = 3
          .IsRequired = True

        End With
        ' Slots 1 to 3 are plain checkboxes that share colour group 1 with the DN box, and none of
        ' them has a SharedValuesGroupIndex.
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(8).SubCommandsCollection.Item(1)
          .DisplayName = "Display DNs"
          .Switch = "-dn"
          .Index = 1
          .InputControlType = InputControlTypeEnum.CheckBox
          .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
          .SyntaxPosition = 4

        End With
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(8).SubCommandsCollection.Item(2)
          .DisplayName = "Display Account Names"
          .Switch = "-acct"
          .Index = 2
          .InputControlType = InputControlTypeEnum.CheckBox
          .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
          .SyntaxPosition = 5

        End With
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(8).SubCommandsCollection.Item(3)
          .DisplayName = "Display Quota Limits"
          .Switch = "-qlimit"
          .Index = 3
          .InputControlType = InputControlTypeEnum.CheckBox
          .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
          .SyntaxPosition = 6

        End With
        ' Server and Domain point at each other: this item's ExclusiveList holds -d wrapped in
        ' hyphens, and Domain's holds -s in the same form.
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4)
          .DisplayName = "Server"
          .Switch = "-s"
          ' SharedValuesGroupIndex runs consecutively from 68 to 72 over Server, Domain, Connect
          ' as User, Password and Quiet Mode; all other items leave it unset.
          .SharedValuesGroupIndex = 68
          .Index = 4
          .InputControlType = InputControlTypeEnum.TextBox
          .ExclusiveList = "-d-"
          .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
          .AutoQuote = True
          .SyntaxPosition = 7

        End With
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5)
          .DisplayName = "Domain"
          .Switch = "-d"
          .Index = 5
          .SharedValuesGroupIndex = 69
          .InputControlType = InputControlTypeEnum.TextBox
          .ExclusiveList = "-s-"
          .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
          .AutoQuote = True
          .SyntaxPosition = 8

        End With
        ' This is the only item with a BrowseDialogType, and it is set to Users.
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6)
          .DisplayName = "Connect as User"
          .Switch = "-u"
          .Index = 6
          .SharedValuesGroupIndex = 70
          .BrowseDialogType = BrowseDialogTypeStruct.Users
          .InputControlType = InputControlTypeEnum.TextBox
          .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
          .AutoQuote = True
          .SyntaxPosition = 9

        End With
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(8).SubCommandsCollection.Item(7)
          .DisplayName = "Password"
          .Switch = "-p"
          .Index = 7
          .SharedValuesGroupIndex = 71
          .InputControlType = InputControlTypeEnum.TextBox
          ' IsPassword is set only on this slot; apart from that, it is configured like the other
          ' connection text boxes in colour group 4.
          .IsPassword = True
          .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
          .AutoQuote = True
          .SyntaxPosition = 10

        End With
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8)
          .DisplayName = "Continuous Mode"
          .Switch = "-c"
          .Index = 8
          .InputControlType = InputControlTypeEnum.CheckBox
          .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
          .SyntaxPosition = 11

        End With
        ' Quiet Mode is the only checkbox that carries a SharedValuesGroupIndex, which is 72.
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(8).SubCommandsCollection.Item(9)
          .DisplayName = "Quiet Mode"
          .Switch = "-q"
          .Index = 9
          .SharedValuesGroupIndex = 72
          .InputControlType = InputControlTypeEnum.CheckBox
          .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
          .SyntaxPosition = 12

        End With
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(8).SubCommandsCollection.Item(10)
          .DisplayName = "List Output"
          .Switch = "-l"
          .Index = 10
          .InputControlType = InputControlTypeEnum.CheckBox
          .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
          .SyntaxPosition = 13

        End With
        ' Switch is left empty because the switch text lives in the combo entries instead; picking
        ' UCO, for example, pairs with -uco.
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(8).SubCommandsCollection.Item(11)
          .DisplayName = "Input/Output Format"
          .Switch = ""
          .Index = 11
          .InputControlType = InputControlTypeEnum.TextAndComboBox
          .ForceTextValueColorToSwitchColor = True
          .PermanentBgColor = globalItemGroup_5_BackgroundColoR_
          .SyntaxPosition = 14
          ' The combo array has an upper bound of 2, giving three entries, which matches the Count
          ' of 3 set on the next line.
          .ComboBoxItems.Item = New MyComboBoxItemStruct(2) {}
          .ComboBoxItems.Count = 3
          .ComboBoxItems.Item(0).DisplayName = "UC"
          .ComboBoxItems.Item(0).Switch = "-uc"
          .ComboBoxItems.Item(1).DisplayName = "UCO"
          .ComboBoxItems.Item(1).Switch = "-uco"
          .ComboBoxItems.Item(2).DisplayName = "UCI"
          .ComboBoxItems.Item(2).Switch = "-uci"

        End With
        ' Help sets no InputControlType; instead it is flagged IsHelpItem and ExecuteOnDBLClick,
        ' uses the dedicated help colour, and takes the last position, 15 = 12 + 3.
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(8).SubCommandsCollection.Item(12)
          .DisplayName = "Help"
          .Switch = "/?"
          .Index = 12
          .ExecuteOnDBLClick = True
          .IsHelpItem = True
          .PermanentBgColor = globalHelpItemBackgroundColoR_
          .SyntaxPosition = 15

        End With
    End Function
    'end of generated code
End Module
