'start of generated code
Module DSGET_Server_DirPartiton_Declarations
    ''' <summary>
    ''' Fills the 11 options of the partition listing, stored under server sub-command Item(2). It
    ''' is called from InitializeDSGETServer after that item has been set up.
    ''' </summary>
    Public Function InitializeDSGETServerDirPartitions(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        ' Count 11 matches New MyCommandItem(10), which gives slots 0 to 10. Each item's Index
        ' repeats its slot.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.Count = 11
        ' Unlike the server list, which sets this to True and puts all three of its entries at
        ' position 3, this list gives each option its own position from 4 to 14, so several
        ' options can be filled in together.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        ' No child module is called from this function, whereas InitializeDSGETServer calls one
        ' after each of its entries, so this list ends the branch.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.IsEndOfBranch = True
        ' -1 lies outside slots 0 to 10, so no option starts selected.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        ' The name repeats the parent list's "DSGET Server" rather than naming this listing; the
        ' quota list, by contrast, uses its own "DSGET Quota".
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.ParentName = "DSGET Server"
        ' Every With block below writes into a slot of this array, so this line must run first.
        ' Calling the function a second time replaces the array and drops everything the blocks
        ' wrote.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.Item = New MyCommandItem(10) {}
        ' Positions start at 4 because position 3 holds the "Dir partitions" entry in the server
        ' list. This option has no switch and is the only required one.
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0)
          .DisplayName = "Server DN(s)"
          .Index = 0
          .InputControlType = InputControlTypeEnum.TextBox
          .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
          .AutoQuote = True
          .SyntaxPosition = 4
          .IsRequired = True

        End With
        ' From Server onward, the switches follow the quota list's order with each position one
        ' lower (Server is 6 here and 7 there). That is because only one display switch comes
        ' before them here, against three in the quota list.
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1)
          .DisplayName = "Display Partition DNs"
          .Switch = "-part"
          .Index = 1
          .InputControlType = InputControlTypeEnum.CheckBox
          .PermanentBgColor = globalItemGroup_5_BackgroundColoR_
          .AutoQuote = True
          .SyntaxPosition = 5

        End With
        ' Server and Domain exclude each other through ExclusiveList, "-d-" and "-s-". Group
        ' indexes 68 to 72 here are the same as in the quota list for the same switches, so keep
        ' the two lists in step.
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2)
          ' Shared group 68 matches the quota list's Server, so both lists key that switch's value
          ' the same way.
          .DisplayName = "Server"
          .Switch = "-s"
          .SharedValuesGroupIndex = 68
          .Index = 2
          .InputControlType = InputControlTypeEnum.TextBox
          .ExclusiveList = "-d-"
          .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
          .AutoQuote = True
          .SyntaxPosition = 6

        End With
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.Item(3)
          .DisplayName = "Domain"
          .Switch = "-d"
          .Index = 3
          .SharedValuesGroupIndex = 69
          .InputControlType = InputControlTypeEnum.TextBox
          .ExclusiveList = "-s-"
          .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
          .AutoQuote = True
          .SyntaxPosition = 7

        End With
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.Item(4)
          ' Connect as User is the only text box in this list with a browse dialog type set. Its
          ' value sits in group 70, the same as the quota list's user option.
          .DisplayName = "Connect as User"
          .Switch = "-u"
          .Index = 4
          .SharedValuesGroupIndex = 70
          .BrowseDialogType = BrowseDialogTypeStruct.Users
          .InputControlType = InputControlTypeEnum.TextBox
          .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
          .AutoQuote = True
          .SyntaxPosition = 8

        End With
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5)
          ' IsPassword marks this text box apart from the other text boxes here. Group 71 matches
          ' the quota list's Password entry.
          .DisplayName = "Password"
          .Switch = "-p"
          .Index = 5
          .SharedValuesGroupIndex = 71
          .InputControlType = InputControlTypeEnum.TextBox
          .IsPassword = True
          .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
          .AutoQuote = True
          .SyntaxPosition = 9

        End With
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6)
          ' Continuous Mode has no SharedValuesGroupIndex. The quota list does the same, so only
          ' Quiet Mode among the mode check boxes joins a shared group.
          .DisplayName = "Continuous Mode"
          .Switch = "-c"
          .Index = 6
          .InputControlType = InputControlTypeEnum.CheckBox
          .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
          .SyntaxPosition = 10

        End With
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7)
          ' Of the four check boxes in this list (-part, -c, -q, -l), this is the only one given a
          ' group index, 72, as in the quota list.
          .DisplayName = "Quiet Mode"
          .Switch = "-q"
          .Index = 7
          .SharedValuesGroupIndex = 72
          .InputControlType = InputControlTypeEnum.CheckBox
          .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
          .SyntaxPosition = 11

        End With
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8)
          ' List Output sits at 12 here and at 13 in the quota list, keeping the one-step offset
          ' that starts at Server.
          .DisplayName = "List Output"
          .Switch = "-l"
          .Index = 8
          .InputControlType = InputControlTypeEnum.CheckBox
          .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
          .SyntaxPosition = 12

        End With
        ' The item's own switch is empty, and its switches are held in the combo entries. New
        ' MyComboBoxItemStruct(2) gives three entries, which matches Count = 3.
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9)
          ' Position 13 is the highest option position, which is why Help goes one past it.
          .DisplayName = "Input/Output Format"
          .Switch = ""
          .Index = 9
          ' TextAndComboBox pairs a typed value with a choice of switch from the three combo
          ' entries set below, and the item's text colour is forced to its switch colour.
          .InputControlType = InputControlTypeEnum.TextAndComboBox
          .ForceTextValueColorToSwitchColor = True
          .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
          .SyntaxPosition = 13
          .ComboBoxItems.Item = New MyComboBoxItemStruct(2) {}
          .ComboBoxItems.Count = 3
          .ComboBoxItems.Item(0).DisplayName = "UC"
          .ComboBoxItems.Item(0).Switch = "-uc"
          .ComboBoxItems.Item(1).DisplayName = "UCO"
          .ComboBoxItems.Item(1).Switch = "-uco"
          .ComboBoxItems.Item(2).DisplayName = "UCI"
          .ComboBoxItems.Item(2).Switch = "-uci"

        End With
        ' Help is last at position 14, one past the highest option position of 13.
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.Item(10)
          ' ExecuteOnDBLClick and IsHelpItem are set only on this item in the list, and it takes
          ' the help background colour rather than one of the group colours.
          .DisplayName = "Help"
          .Switch = "/?"
          .Index = 10
          .ExecuteOnDBLClick = True
          .IsHelpItem = True
          .PermanentBgColor = globalHelpItemBackgroundColoR_
          .SyntaxPosition = 14

        End With
    End Function
End Module
'end of generated code
