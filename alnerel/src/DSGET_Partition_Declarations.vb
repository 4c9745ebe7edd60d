' Fills the DSGET Partition node of the global AD command tree, reached from the given parent
' through sub-item 1 and then sub-item 9, with fourteen option rows. It keeps the layout of the
' DSGET OU initializer: a required positional DN row, display options, the -s, -d, -u and -p
' connection rows tagged with the SharedValuesGroupsStruct ids declared in DSGET_OU_Declarations,
' the -c, -q and -l rows, a format combo and a Help row. All values are written in place into the
' existing tree, so the parent node and both levels below it must exist before the call.
Option Explicit On
Imports alnerel.Declarations

Module DSGET_Partition_Declarations
    ''' <summary>
    ''' With the same parentIndeX_, this writes sub-item 9 under the same sub-item 1 that the OU
    ''' initializer fills at sub-item 3, so the two fill sibling collections.
    ''' </summary>
    Public Function InitializeDSGETPartition(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(9).SubCommandsCollection
            ' Count 14 must agree with ReDim .Item(13) below, indices 0 to 13; adding a row means
            ' raising both.
            .Count = 14
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "DSGET Partition"
            ' ReDim without Preserve discards any earlier rows, so a repeated call starts from
            ' empty items.
            ReDim .Item(13)
            With .Item(0) '///////////////////////////////////////////////////////////////////////////////////////////////////////
                ' Index equals the array slot and SyntaxPosition equals Index + 3 throughout, from
                ' 3 here up to 16 on the Help row.
                .DisplayName = "Object DN(s)"
                .Index = 0
                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .AutoQuote = True
                .SyntaxPosition = 3
                ' This row has no Switch and is the only IsRequired one; the DN text takes the
                ' lowest SyntaxPosition.
                .IsRequired = True
            End With
            With .Item(1)
                .DisplayName = "Display DNs"
                .Switch = "-dn"
                .Index = 1
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 4
            End With
            With .Item(2)
                .DisplayName = "Display Quota Defaults"
                .Switch = "-qdefault"
                .Index = 2
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 5
            End With
            With .Item(3)
                .DisplayName = "Display Quota tombstone Wt"
                ' Of the three checkbox display rows, only this one sets AutoQuote.
                .Switch = "-qtmbstnwt"
                .Index = 3
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .AutoQuote = True
                .SyntaxPosition = 6
            End With
            With .Item(4)
                .DisplayName = "Display Top Object Owners"
                .Switch = "-topobjowner"
                .Index = 4
                ' Unlike the checkbox display rows above it, this row is a TextBox, so it takes
                ' typed text rather than an on/off state.
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .AutoQuote = True
                .SyntaxPosition = 7
            End With
            '//////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
            With .Item(5)
                .DisplayName = "Server"
                .Switch = "-s"
                .Index = 5
                ' The -s and -d rows exclude each other through ExclusiveList and reuse ids 68 and
                ' 69 from the OU command's rows.
                .SharedValuesGroupIndex = SharedValuesGroupsStruct.ServerNamE
                .InputControlType = InputControlTypeEnum.TextBox
                .ExclusiveList = "-d-"
                .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
                .AutoQuote = True
                .SyntaxPosition = 8
            End With
            With .Item(6)
                .DisplayName = "Domain"
                .Switch = "-d"
                .Index = 6
                .SharedValuesGroupIndex = SharedValuesGroupsStruct.DomaiN
                .InputControlType = InputControlTypeEnum.TextBox
                .ExclusiveList = "-s-"
                .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
                .AutoQuote = True
                .SyntaxPosition = 9
            End With
            With .Item(7)
                .DisplayName = "Connect as User"
                .Switch = "-u"
                .Index = 7
                .SharedValuesGroupIndex = SharedValuesGroupsStruct.UseR
                ' Only this -u row, not the OU command's, sets BrowseDialogType, here to Users.
                .BrowseDialogType = BrowseDialogTypeStruct.Users
                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
                .AutoQuote = True
                .SyntaxPosition = 10
            End With
            With .Item(8)
                .DisplayName = "Password"
                .Switch = "-p"
                .Index = 8
                .SharedValuesGroupIndex = SharedValuesGroupsStruct.PasswordS
                .InputControlType = InputControlTypeEnum.TextBox
                ' IsPassword marks only this row, which shares id 71 with the OU command's -p row.
                .IsPassword = True
                .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
                .AutoQuote = True
                .SyntaxPosition = 11
            End With
            '//////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
            With .Item(9)
                .DisplayName = "Continuous Mode"
                .Switch = "-c"
                .Index = 9
                .InputControlType = InputControlTypeEnum.CheckBox
                ' The -c, -q and -l rows use colour group 2 here, whereas the OU command puts them
                ' in group 5; the format combo below stays in group 5.
                .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
                .SyntaxPosition = 12
            End With
            With .Item(10)
                .DisplayName = "Quiet Mode"
                .Switch = "-q"
                .Index = 10
                .SharedValuesGroupIndex = SharedValuesGroupsStruct.Quiet
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
                .SyntaxPosition = 13
            End With
            With .Item(11)
                .DisplayName = "List Output"
                .Switch = "-l"
                .Index = 11
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
                .SyntaxPosition = 14
            End With
            '//////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
            With .Item(12)
                .DisplayName = "Input/Output Format"
                ' The empty Switch defers to the three combo entries, -uc, -uco and -uci; ReDim
                ' with upper bound 2 and Count 3 must stay in step.
                .Switch = ""
                .Index = 12
                .InputControlType = InputControlTypeEnum.ComboBox
                .ForceTextValueColorToSwitchColor = True
                .PermanentBgColor = globalItemGroup_5_BackgroundColoR_
                .SyntaxPosition = 15
                ReDim .ComboBoxItems.Item(2)
                .ComboBoxItems.Count = 3
                With .ComboBoxItems.Item(0)
                    .DisplayName = "UC"
                    .Switch = "-uc"
                End With
                With .ComboBoxItems.Item(1)
                    .DisplayName = "UCO"
                    .Switch = "-uco"
                End With
                With .ComboBoxItems.Item(2)
                    .DisplayName = "UCI"
                    .Switch = "-uci"
                End With
            End With
            With .Item(13)
                ' Help is the only row with ExecuteOnDBLClick and IsHelpItem, has no
                ' InputControlType, and sits at SyntaxPosition 16, one past the combo's 15.
                .DisplayName = "Help"
                .Switch = "/?"
                .Index = 13
                .ExecuteOnDBLClick = True
                .IsHelpItem = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .SyntaxPosition = 16
            End With
        End With
    End Function

End Module
