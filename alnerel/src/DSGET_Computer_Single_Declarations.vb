''' <summary>
''' Fills in the single-computer DSGET branch of the shared command tree, reached by parentIndeX_
''' and then sub-collection indices 1, 0 and 0. That places it beside the multiple-computer branch,
''' which sits at index 1 of the same collection. Header fields are set first, then a 12-slot item
''' array is allocated and each slot is filled in turn. The connection and mode items repeat those
''' of the multiple branch, including SharedValuesGroupIndex 68 to 72, but sit at different slots,
''' colours and syntax positions. The ancestor nodes on that path must already exist, and rerunning
''' the function replaces every item.
''' </summary>
Module DSGET_Computer_Single_Declarations


    ''' <summary>
    ''' ******************************************************************
    ''' DSGET Computer
    ''' </summary>
    Function InitializeDSGETComputerSingle(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        ' A count of 12 matches New MyCommandItem(11) below, whose upper bound 11 gives slots 0 to
        ' 11. The count, the bound and the Index values must change together.
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Count = 12
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.IsEndOfBranch = True
        ' -1 leaves the branch with no item selected. The header flags beside it match those of
        ' the multiple-computer branch.
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.ParentName = "DSGET Computer"

        ' The With blocks below index into this array, so it must be allocated before them.
        ' Assigning it discards any items from a previous call.
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item = New MyCommandItem(11) {}

        ' The computer DN slot has no Switch and is the only item flagged IsRequired. Its
        ' SyntaxPosition of 4 is the lowest in this branch.
        With ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0)
            .DisplayName = "Computer DN"
            .Index = 0
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 4
            .IsRequired = True
        End With

        ' Member Of and Expand share group 1's colour with the DN field. In the multiple branch,
        ' that colour is used for the DN field alone.
        With ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1)
            .DisplayName = "Member Of"
            .Switch = "-memberof"
            .Index = 1
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 5
        End With

        With ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2)
            .DisplayName = "Expand"
            .Switch = "-expand"
            .Index = 2
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 6
        End With

        ' Server holds "-d-" and Domain holds "-s-" in ExclusiveList, so each names the other's
        ' switch. These connection items keep group 4's colour as in the multiple branch, but sit
        ' at slots 3 to 6 with SyntaxPosition 7 to 10.
        With ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3)
            .DisplayName = "Server"
            .Switch = "-s"
            .Index = 3
            .SharedValuesGroupIndex = 68
            .InputControlType = InputControlTypeEnum.TextBox
            .ExclusiveList = "-d-"
            .PermanentBgColor = Declarations.globalItemGroup_4_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 7
        End With

        With ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4)
            .DisplayName = "Domain"
            .Switch = "-d"
            .Index = 4
            .SharedValuesGroupIndex = 69
            .InputControlType = InputControlTypeEnum.TextBox
            .ExclusiveList = "-s-"
            .PermanentBgColor = Declarations.globalItemGroup_4_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 8
        End With

        With ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5)
            .DisplayName = "Connect as User"
            .Switch = "-u"
            .Index = 5
            .SharedValuesGroupIndex = 70
            .BrowseDialogType = BrowseDialogTypeStruct.Users
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = Declarations.globalItemGroup_4_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 9
        End With

        ' Password is the only item flagged IsPassword in this branch. It keeps
        ' SharedValuesGroupIndex 71, the same number its counterpart uses in the multiple-computer
        ' branch.
        With ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(6)
            .DisplayName = "Password"
            .Switch = "-p"
            .Index = 6
            .SharedValuesGroupIndex = 71
            .InputControlType = InputControlTypeEnum.TextBox
            .IsPassword = True
            .PermanentBgColor = Declarations.globalItemGroup_4_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 10
        End With

        ' The mode items take group 2's colour here, while the multiple branch gives the same
        ' items group 5's colour. Quiet Mode is again the only check box with a
        ' SharedValuesGroupIndex.
        With ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(7)
            .DisplayName = "Continuous Mode"
            .Switch = "-c"
            .Index = 7
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = Declarations.globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = 11
        End With

        With ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(8)
            .DisplayName = "Quiet Mode"
            .Switch = "-q"
            .Index = 8
            .SharedValuesGroupIndex = 72
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = Declarations.globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = 12
        End With

        With ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(9)
            .DisplayName = "List Output"
            .Switch = "-l"
            .Index = 9
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = Declarations.globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = 13
        End With

        ' The format item's own Switch is empty, and its three switch strings sit in
        ' ComboBoxItems. That array's upper bound of 2 must stay in step with Count = 3.
        With ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(10)
            .DisplayName = "Input/Output Format"
            .Switch = ""
            .Index = 10
            .InputControlType = InputControlTypeEnum.TextAndComboBox
            .ForceTextValueColorToSwitchColor = True
            .PermanentBgColor = Declarations.globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = 14

            .ComboBoxItems.Item = New MyComboBoxItemStruct(2) {}
            .ComboBoxItems.Count = 3
            .ComboBoxItems.Item(0).DisplayName = "UC"
            .ComboBoxItems.Item(0).Switch = "-uc"
            .ComboBoxItems.Item(1).DisplayName = "UCO"
            .ComboBoxItems.Item(1).Switch = "-uco"
            .ComboBoxItems.Item(2).DisplayName = "UCI"
            .ComboBoxItems.Item(2).Switch = "-uci"
        End With

        ' Help is flagged for double-click execution and IsHelpItem and sets no InputControlType.
        ' Its SyntaxPosition of 18 is the highest in this branch.
        With ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(11)
            .DisplayName = "Help"
            .Switch = "/?"
            .Index = 11
            .ExecuteOnDBLClick = True
            .IsHelpItem = True
            .PermanentBgColor = Declarations.globalHelpItemBackgroundColoR_
            .SyntaxPosition = 18
        End With

    End Function

End Module
