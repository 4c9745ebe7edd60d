''' <summary>
''' Fills in the multiple-computer DSGET branch of the shared command tree. The branch is the node
''' reached from ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_ by parentIndeX_ and
''' then sub-collection indices 1, 0 and 1. It first sets the collection's header fields, then
''' allocates a 19-slot item array and fills each slot in turn with a display name, switch, input
''' control type, background colour and SyntaxPosition. The function writes straight into the shared
''' tree rather than building a separate collection, so the ancestor nodes on that path must already
''' exist. Calling it again replaces all nineteen items.
''' </summary>
Module DSGET_Computer_Multiple_Declarations


    ''' <summary>
    ''' ******************************************************************
    ''' DSGET computer
    ''' </summary>
    Function InitializeDSGETComputerMultiple(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        ' Count is kept in step with the array allocated below: New MyCommandItem(18) has upper
        ' bound 18, so slots 0 through 18 hold 19 items. Adding or removing an option means
        ' changing this number, that bound and the Index values together.
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Count = 19
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        ' The collection is flagged as the end of its branch, and none of the items below is given
        ' a SubCommandsCollection of its own.
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.IsEndOfBranch = True
        ' -1 leaves the freshly built branch with no item selected.
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.ParentName = "DSGET computer"

        ' Assigning a new array discards any items left from an earlier call. Every With block
        ' below indexes into this array, so the allocation has to come first.
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item = New MyCommandItem(18) {}

        ' No Switch is assigned here, unlike every other item except the format entry. Its
        ' SyntaxPosition of 4 is the lowest in the branch, and it is the only item flagged
        ' IsRequired.
        With ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0)
            .DisplayName = "Computer DN(s)"
            .Index = 0
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 4
            .IsRequired = True
        End With

        ' Items 1 to 6 are check boxes that share group 2's colour. Each Index equals its array
        ' slot, and SyntaxPosition runs from 5 to 10, one step per item. Inserting an option here
        ' therefore means renumbering both fields on every item after it.
        With ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1)
            .DisplayName = "Display DNs"
            .Switch = "-dn"
            .Index = 1
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = Declarations.globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = 5
        End With

        With ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2)
            .DisplayName = "Display SAM IDs"
            .Switch = "-samid"
            .Index = 2
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = Declarations.globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = 6
        End With

        With ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3)
            .DisplayName = "Display Security IDs"
            .Switch = "-sid"
            .Index = 3
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = Declarations.globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = 7
        End With

        With ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4)
            .DisplayName = "Display Descriptions"
            .Switch = "-desc"
            .Index = 4
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = Declarations.globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = 8
        End With

        With ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5)
            .DisplayName = "Display Locations"
            .Switch = "-loc"
            .Index = 5
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = Declarations.globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = 9
        End With

        With ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(6)
            .DisplayName = "Display Disabled"
            .Switch = "-disabled"
            .Index = 6
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = Declarations.globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = 10
        End With

        ' Server and Domain point at each other through ExclusiveList: this item holds the Domain
        ' switch "-d" followed by a hyphen, and item 8 holds "-s-". SharedValuesGroupIndex 68 is
        ' the same number the single-computer branch gives its Server item. Items 8 to 10 and 12
        ' likewise reuse 69 to 72 there, so changing one of these numbers affects both branches.
        With ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(7)
            .DisplayName = "Server"
            .Switch = "-s"
            .Index = 7
            .SharedValuesGroupIndex = 68
            .InputControlType = InputControlTypeEnum.TextBox
            .ExclusiveList = "-d-"
            .PermanentBgColor = Declarations.globalItemGroup_4_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 11
        End With

        With ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(8)
            .DisplayName = "Domain"
            .Switch = "-d"
            .Index = 8
            .SharedValuesGroupIndex = 69
            .InputControlType = InputControlTypeEnum.TextBox
            .ExclusiveList = "-s-"
            .PermanentBgColor = Declarations.globalItemGroup_4_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 12
        End With

        ' BrowseDialogType is set on this item only; the other connection fields are plain text
        ' boxes.
        With ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(9)
            .DisplayName = "Connect as User"
            .Switch = "-u"
            .Index = 9
            .SharedValuesGroupIndex = 70
            .BrowseDialogType = BrowseDialogTypeStruct.Users
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = Declarations.globalItemGroup_4_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 13
        End With

        ' IsPassword is set on this item only. It shares group 4's colour, AutoQuote and a
        ' SharedValuesGroupIndex with the other connection fields.
        With ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(10)
            .DisplayName = "Password"
            .Switch = "-p"
            .Index = 10
            .SharedValuesGroupIndex = 71
            .InputControlType = InputControlTypeEnum.TextBox
            .IsPassword = True
            .PermanentBgColor = Declarations.globalItemGroup_4_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 14
        End With

        ' Items 11 to 14 use group 5's colour. Among all the check boxes in this branch, only
        ' Quiet Mode carries a SharedValuesGroupIndex.
        With ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(11)
            .DisplayName = "Continuous Mode"
            .Switch = "-c"
            .Index = 11
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = Declarations.globalItemGroup_5_BackgroundColoR_
            .SyntaxPosition = 15
        End With

        With ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(12)
            .DisplayName = "Quiet Mode"
            .Switch = "-q"
            .Index = 12
            .SharedValuesGroupIndex = 72
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = Declarations.globalItemGroup_5_BackgroundColoR_
            .SyntaxPosition = 16
        End With

        With ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(13)
            .DisplayName = "List Output"
            .Switch = "-l"
            .Index = 13
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = Declarations.globalItemGroup_5_BackgroundColoR_
            .SyntaxPosition = 17
        End With

        ' The item's own Switch is empty, and the three switch strings are held in ComboBoxItems
        ' instead. ForceTextValueColorToSwitchColor is set on this item alone.
        With ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(14)
            .DisplayName = "Input/Output Format"
            .Switch = ""
            .Index = 14
            .InputControlType = InputControlTypeEnum.TextAndComboBox
            .ForceTextValueColorToSwitchColor = True
            .PermanentBgColor = Declarations.globalItemGroup_5_BackgroundColoR_
            .SyntaxPosition = 18

            ' MyComboBoxItemStruct(2) allocates slots 0 to 2, matching Count = 3, so the two must
            ' change together when a format is added or removed.
            .ComboBoxItems.Item = New MyComboBoxItemStruct(2) {}
            .ComboBoxItems.Count = 3
            .ComboBoxItems.Item(0).DisplayName = "UC"
            .ComboBoxItems.Item(0).Switch = "-uc"
            .ComboBoxItems.Item(1).DisplayName = "UCO"
            .ComboBoxItems.Item(1).Switch = "-uco"
            .ComboBoxItems.Item(2).DisplayName = "UCI"
            .ComboBoxItems.Item(2).Switch = "-uci"
        End With

        ' Items 15 to 17 share group 3's colour and continue SyntaxPosition at 19, 20 and 21.
        With ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(15)
            .DisplayName = "Partition DN"
            .Switch = "-part"
            .Index = 15
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = Declarations.globalItemGroup_3_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 19
        End With

        With ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(16)
            .DisplayName = "Display Quota Limit"
            .Switch = "-qlimit"
            .Index = 16
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = Declarations.globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = 20
        End With

        With ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(17)
            .DisplayName = "Display Used Quota"
            .Switch = "-qused"
            .Index = 17
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = Declarations.globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = 21
        End With

        ' The help item is the only one that sets no InputControlType. It is flagged for
        ' double-click execution and IsHelpItem, and its SyntaxPosition of 22 is the highest in
        ' the branch.
        With ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(18)
            .DisplayName = "Help"
            .Switch = "/?"
            .Index = 18
            .ExecuteOnDBLClick = True
            .IsHelpItem = True
            .PermanentBgColor = Declarations.globalHelpItemBackgroundColoR_
            .SyntaxPosition = 22
        End With

    End Function

End Module
