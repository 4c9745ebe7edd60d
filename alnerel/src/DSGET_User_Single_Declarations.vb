''' <summary>
''' Fills in the leaf list of options for the single-user DSGET command inside the shared command
''' tree ADCommandsVirtualListviewTrEE_. The list is reached from the caller's top-level entry
''' through child 1, then child 5, then child 0. The function first sets the list's header fields
''' and allocates its item array. It then configures each of the twelve items in place through With
''' blocks, so every item write depends on that allocation having run first. Each item pairs a
''' display name with a command-line switch, an input control, a background color group and a
''' SyntaxPosition that orders it.
''' </summary>
Module DSGET_User_Single_Declarations
    Public Function InitializeDSGETUserSingle(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        ' Count must equal the number of array slots allocated below: New MyCommandItem(11) has
        ' upper bound 11, giving indices 0 to 11, which is 12 items. Adding an option means
        ' raising both numbers together.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Count = 12
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        ' Marked as a leaf: none of the twelve items below is given a SubCommandsCollection of its
        ' own here.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.IsEndOfBranch = True
        ' -1 lies outside the valid 0 to 11 range, so the list starts with no item marked as
        ' selected.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.ParentName = "DSGET User"
        ' Allocating a new array replaces any items the list held before. This must run before the
        ' With blocks below, which write into slots 0 to 11 of this array.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item = New MyCommandItem(11) {}

        ' The chain child 1, child 5, child 0 under parentIndeX_ must already exist when this
        ' runs. Each With block repeats the same path, so moving this list means editing every
        ' block. The user DN has no Switch and is required, and at SyntaxPosition 4 it comes
        ' before every switch item.
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0)
            .DisplayName = "User DN"
            ' Index repeats the item's array slot; keep the two equal when reordering items.
            .Index = 0
            .InputControlType = Declarations.InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 4
            .IsRequired = True
        End With

        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1)
            .DisplayName = "Display Member Of"
            .Switch = "-memberof"
            .Index = 1
            .InputControlType = Declarations.InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 5
        End With

        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2)
            .DisplayName = "Expand"
            .Switch = "-expand"
            .Index = 2
            .InputControlType = Declarations.InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 6
        End With

        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3)
            .DisplayName = "Server"
            .Switch = "-s"
            .Index = 3
            ' The server, domain, user, password and quiet items carry group indices 68 to 72. The
            ' DSMOD computer module gives the same numbers to its items with the same switches.
            .SharedValuesGroupIndex = 68
            .InputControlType = Declarations.InputControlTypeEnum.TextBox
            ' Server and domain each name the other's switch in ExclusiveList, written between
            ' dashes, pairing -s with -d.
            .ExclusiveList = "-d-"
            ' The connection items, server through password, all share the group 4 background.
            ' This sets them apart from the group 1 target items and the group 2 mode items.
            .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 7
        End With

        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4)
            .DisplayName = "Domain"
            .Switch = "-d"
            .Index = 4
            .SharedValuesGroupIndex = 69
            .InputControlType = Declarations.InputControlTypeEnum.TextBox
            .ExclusiveList = "-s-"
            .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 8
        End With

        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5)
            .DisplayName = "Connect as User"
            .Switch = "-u"
            .Index = 5
            .SharedValuesGroupIndex = 70
            ' Of these twelve items only this one sets a BrowseDialogType, using the Users
            ' browser.
            .BrowseDialogType = BrowseDialogTypeStruct.Users
            .InputControlType = Declarations.InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 9
        End With

        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(6)
            .DisplayName = "Password"
            .Switch = "-p"
            .Index = 6
            .SharedValuesGroupIndex = 71
            .InputControlType = Declarations.InputControlTypeEnum.TextBox
            ' IsPassword is set on this item alone.
            .IsPassword = True
            .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 10
        End With

        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(7)
            .DisplayName = "Continuous Mode"
            .Switch = "-c"
            .Index = 7
            .InputControlType = Declarations.InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_2_backgroundColoR_
            .SyntaxPosition = 11
        End With

        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(8)
            .DisplayName = "Quiet Mode"
            .Switch = "-q"
            .Index = 8
            .SharedValuesGroupIndex = 72
            .InputControlType = Declarations.InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_2_backgroundColoR_
            .SyntaxPosition = 12
        End With

        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(9)
            .DisplayName = "List Output"
            .Switch = "-l"
            .Index = 9
            .InputControlType = Declarations.InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_2_backgroundColoR_
            .SyntaxPosition = 13
        End With

        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(10)
            .DisplayName = "Input/Output Format"
            ' Switch is empty because each combo entry below carries its own switch: -uc, -uco or
            ' -uci.
            .Switch = ""
            .Index = 10
            .InputControlType = Declarations.InputControlTypeEnum.ComboBox
            .ForceTextValueColorToSwitchColor = True
            .PermanentBgColor = globalItemGroup_2_backgroundColoR_
            .SyntaxPosition = 14

            ' New MyComboBoxItemStruct(2) makes three slots, 0 to 2, matching Count = 3 on the
            ' next line.
            .ComboBoxItems.Item = New MyComboBoxItemStruct(2) {}
            .ComboBoxItems.Count = 3
            .ComboBoxItems.Item(0).DisplayName = "UC"
            .ComboBoxItems.Item(0).Switch = "-uc"
            .ComboBoxItems.Item(1).DisplayName = "UCO"
            .ComboBoxItems.Item(1).Switch = "-uco"
            .ComboBoxItems.Item(2).DisplayName = "UCI"
            .ComboBoxItems.Item(2).Switch = "-uci"
        End With

        ' Help is the only item with ExecuteOnDBLClick and IsHelpItem set, and it has its own
        ' background color. Its SyntaxPosition of 18 is the highest here, placing it after every
        ' other item.
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(11)
            .DisplayName = "Help"
            .Switch = "/?"
            .Index = 11
            .ExecuteOnDBLClick = True
            .IsHelpItem = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .SyntaxPosition = 18
        End With

    End Function

End Module
