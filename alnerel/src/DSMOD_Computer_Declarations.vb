''' <summary>
''' Fills in the leaf list of options for the DSMOD computer command in the shared command tree
''' ADCommandsVirtualListviewTrEE_. The list is reached from the caller's top-level entry through
''' child 2, then child 0. Header fields and the item array are set first. Each of the thirteen
''' items is then configured in place through With blocks that all write into that array. As in the
''' DSGET user module, the order runs from a required target with no switch, through value and flag
''' switches, connection options and output modes, to a help entry, ranked by SyntaxPosition.
''' </summary>
Module DSMOD_Computer_Declarations
    Public Function InitializeDSMODComputer(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        ' New MyCommandItem(12) below gives slots 0 to 12, which is 13 items, so this count and
        ' that bound must change together.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Count = 13
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        ' Marked as a leaf: no item below is given a SubCommandsCollection of its own.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.IsEndOfBranch = True
        ' -1 is outside 0 to 12, leaving no item selected at start.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.ParentName = "DSMOD computer"
        ' This replaces any earlier items, so it must come before the With blocks, which index
        ' into this array.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item = New MyCommandItem(12) {}

        ' Only two levels, child 2 then child 0, lie under parentIndeX_ here, and both must
        ' already exist. The computer DN target takes no switch and is required. At SyntaxPosition
        ' 3 it precedes every switch item.
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0)
            .DisplayName = "Computer DN(s)"
            ' Index repeats the array slot; keep them equal if items are moved or inserted.
            .Index = 0
            .InputControlType = Declarations.InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 3
            .IsRequired = True
        End With

        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1)
            .DisplayName = "Description"
            ' Description and location are text fields with AutoQuote set, sharing the group 2
            ' background used for the value switches here.
            .Switch = "-desc"
            .Index = 1
            .InputControlType = Declarations.InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_2_backgroundColoR_
            .SyntaxPosition = 4
        End With

        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2)
            .DisplayName = "Location"
            .Switch = "-loc"
            .Index = 2
            .InputControlType = Declarations.InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_2_backgroundColoR_
            .SyntaxPosition = 5
        End With

        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3)
            .DisplayName = "Disabled"
            .Switch = "-disabled"
            .Index = 3
            .InputControlType = Declarations.InputControlTypeEnum.ComboBox
            ' Disabled does not build its own entries, as the format item below does. Instead it
            ' reuses the yes/no list held in Declarations.yesNoCombO_.
            .ComboBoxItems = Declarations.yesNoCombO_
            .PermanentBgColor = globalItemGroup_2_backgroundColoR_
            .SyntaxPosition = 6
        End With

        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4)
            .DisplayName = "Reset"
            .Switch = "-reset"
            .Index = 4
            ' Reset is a bare flag: a CheckBox with no value and no AutoQuote.
            .InputControlType = Declarations.InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_2_backgroundColoR_
            .SyntaxPosition = 7
        End With

        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5)
            .DisplayName = "Server"
            .Switch = "-s"
            .Index = 5
            ' Group indices 68 to 72 on server, domain, user, password and quiet match those on
            ' the same switches in the DSGET user module.
            .SharedValuesGroupIndex = 68
            .InputControlType = Declarations.InputControlTypeEnum.TextBox
            ' Server and domain list each other's switch in ExclusiveList, written between dashes.
            .ExclusiveList = "-d-"
            .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 8
        End With

        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(6)
            .DisplayName = "Domain"
            .Switch = "-d"
            .Index = 6
            .SharedValuesGroupIndex = 69
            .InputControlType = Declarations.InputControlTypeEnum.TextBox
            .ExclusiveList = "-s-"
            .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 9
        End With

        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(7)
            .DisplayName = "Connect as User"
            .Switch = "-u"
            .Index = 7
            .SharedValuesGroupIndex = 70
            ' Of the thirteen items only this one sets a BrowseDialogType, the Users browser.
            .BrowseDialogType = BrowseDialogTypeStruct.Users
            .InputControlType = Declarations.InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 10
        End With

        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(8)
            .DisplayName = "Password"
            .Switch = "-p"
            .Index = 8
            .SharedValuesGroupIndex = 71
            .InputControlType = Declarations.InputControlTypeEnum.TextBox
            ' IsPassword is set on this item alone.
            .IsPassword = True
            .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 11
        End With

        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(9)
            .DisplayName = "Continuous Mode"
            .Switch = "-c"
            .Index = 9
            .InputControlType = Declarations.InputControlTypeEnum.CheckBox
            ' Continuous, quiet and format use the group 5 background here. The DSGET user module
            ' uses group 2 for the same three items.
            .PermanentBgColor = globalItemGroup_5_backgroundColoR_
            .SyntaxPosition = 12
        End With

        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(10)
            .DisplayName = "Quiet Mode"
            .Switch = "-q"
            .Index = 10
            .SharedValuesGroupIndex = 72
            .InputControlType = Declarations.InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_5_backgroundColoR_
            .SyntaxPosition = 13
        End With

        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(11)
            .DisplayName = "Input/Output Format"
            ' The switch is empty because the chosen entry below supplies -uc, -uco or -uci
            ' instead.
            .Switch = ""
            .Index = 11
            .InputControlType = Declarations.InputControlTypeEnum.ComboBox
            .ForceTextValueColorToSwitchColor = True
            .PermanentBgColor = globalItemGroup_5_backgroundColoR_
            .SyntaxPosition = 14

            ' Bound 2 gives three slots, 0 to 2, matching Count = 3 on the next line.
            .ComboBoxItems.Item = New MyComboBoxItemStruct(2) {}
            .ComboBoxItems.Count = 3
            .ComboBoxItems.Item(0).DisplayName = "UC"
            .ComboBoxItems.Item(0).Switch = "-uc"
            .ComboBoxItems.Item(1).DisplayName = "UCO"
            .ComboBoxItems.Item(1).Switch = "-uco"
            .ComboBoxItems.Item(2).DisplayName = "UCI"
            .ComboBoxItems.Item(2).Switch = "-uci"
        End With

        ' Help alone runs on double-click and is flagged as help. Its SyntaxPosition of 15 follows
        ' format at 14, so it comes last.
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(12)
            .DisplayName = "Help"
            .Switch = "/?"
            .Index = 12
            .ExecuteOnDBLClick = True
            .IsHelpItem = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .SyntaxPosition = 15
        End With

    End Function

End Module
