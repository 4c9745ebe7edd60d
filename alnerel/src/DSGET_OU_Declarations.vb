' Fills one node of the global AD command tree with the twelve option rows of the DSGET OU
' command, and declares the shared-value ids that its connection rows and those of the DSGET
' Partition initializer use. InitializeDSGETOU walks ADCommandsVirtualListviewTrEE_ from the given
' parent through sub-item 1 and then sub-item 3, and writes the collection's header fields and
' rows in place, so the parent node and both levels below it must already exist when it is called.
' Each row pairs a display label with its switch, input control, colour group and SyntaxPosition
' slot.
Option Explicit On

Imports alnerel.Declarations
Module DSGET_OU_Declarations
    ''' <summary>
    ''' Shared-values group ids (MyCommandItem.SharedValuesGroupIndex) of the AD commands: the ds*
    ''' connection options (-s, -d, -u, -p, -q, ids 68 to 72 as their siblings set them literally)
    ''' and the repadmin credentials (/u: 5, /pw: 6, /retry 74).
    ''' </summary>
    Public Enum SharedValuesGroupsStruct
        eRepadmin_u = 5
        eRepadmin_pw = 6
        ''' <summary>
        ''' Both initializers in this document tag their -s, -d, -u, -p and -q rows with these five
        ''' ids, so the same option carries the same id in both commands.
        ''' </summary>
        ServerNamE = 68
        DomaiN = 69
        UseR = 70
        PasswordS = 71
        Quiet = 72
        eRepadmin_retry = 74
    End Enum

    ''' <summary>
    ''' The path below parentIndeX_ is fixed at sub-item 1, then sub-item 3; the function creates no
    ''' tree level itself and only writes into the collection it reaches there.
    ''' </summary>
    Public Function InitializeDSGETOU(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).SubCommandsCollection
            ' Count must agree with ReDim .Item(11) below: an upper bound of 11 gives twelve
            ' slots, indices 0 to 11, one per row.
            .Count = 12
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' Starting at -1 leaves no row selected, since row indices begin at 0.
            .CurrentlySelectedItemIndex = -1
            .ParentName = "DSGET OU"
            ' ReDim without Preserve builds a fresh array, so calling this again replaces every
            ' earlier row and any values held in them.
            ReDim .Item(11)
            With .Item(0)
                ' In every row Index equals its array slot and SyntaxPosition equals Index + 3,
                ' e.g. slot 0 gives 3 and slot 11 gives 14; inserting a row mid-list means
                ' shifting both values for each later row to keep that pattern.
                .DisplayName = "OU DN(s)"
                .Index = 0
                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .AutoQuote = True
                .SyntaxPosition = 3
                ' This row has no Switch and is the only one here flagged IsRequired; its DN text
                ' sits at the lowest SyntaxPosition, 3.
                .IsRequired = True
            End With
            '//////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
            With .Item(1)
                .DisplayName = "Display DNs"
                .Switch = "-dn"
                .Index = 1
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
                .AutoQuote = True
                .SyntaxPosition = 4
            End With
            With .Item(2)
                .DisplayName = "Display Descriptions"
                .Switch = "-desc"
                .Index = 2
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
                .SyntaxPosition = 5
            End With
            '//////////////////////////////////////////////////////////////////////////////////////////////////////////////////////

            With .Item(3)
                .DisplayName = "Server"
                .Switch = "-s"
                .Index = 3
                ' Id 68 is also set on the Partition command's -s row.
                .SharedValuesGroupIndex = SharedValuesGroupsStruct.ServerNamE
                .InputControlType = InputControlTypeEnum.TextBox
                ' The -s and -d rows name each other in ExclusiveList, with the switch wrapped in
                ' hyphens, as in -d-.
                .ExclusiveList = "-d-"
                .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
                .AutoQuote = True
                .SyntaxPosition = 6
            End With
            With .Item(4)
                .DisplayName = "Domain"
                .Switch = "-d"
                .Index = 4
                .SharedValuesGroupIndex = SharedValuesGroupsStruct.DomaiN
                .InputControlType = InputControlTypeEnum.TextBox
                .ExclusiveList = "-s-"
                .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
                .AutoQuote = True
                .SyntaxPosition = 7
            End With
            With .Item(5)
                .DisplayName = "Connect as User"
                .Switch = "-u"
                .Index = 5
                .SharedValuesGroupIndex = SharedValuesGroupsStruct.UseR
                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
                .AutoQuote = True
                .SyntaxPosition = 8
            End With
            With .Item(6)
                .DisplayName = "Password"
                .Switch = "-p"
                ' IsPassword is set only on this row, while it still shares id 71 with the
                ' Partition command's -p row.
                .IsPassword = True
                .Index = 6
                .SharedValuesGroupIndex = SharedValuesGroupsStruct.PasswordS
                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
                .AutoQuote = True
                .SyntaxPosition = 9
            End With
            '/////////////////////////////////////////////////////////////////////////////////////////////////////////////
            With .Item(7)
                .DisplayName = "Continuous Mode"
                .Switch = "-c"
                .Index = 7
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_5_BackgroundColoR_
                .SyntaxPosition = 10
            End With
            With .Item(8)
                .DisplayName = "Quiet Mode"
                .Switch = "-q"
                .SharedValuesGroupIndex = SharedValuesGroupsStruct.Quiet
                .Index = 8
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_5_BackgroundColoR_
                .SyntaxPosition = 11
            End With
            With .Item(9)
                .DisplayName = "List Output"
                .Switch = "-l"
                .Index = 9
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_5_BackgroundColoR_
                .SyntaxPosition = 12
            End With
            '///////////////////////////////////////////////////////////////////////////////////////////////
            With .Item(10)
                .DisplayName = "Input/Output Format"
                ' The row's own Switch is empty; its switches live in the three ComboBoxItems,
                ' -uc, -uco and -uci, each shown under its upper-case label.
                .Switch = ""
                .Index = 10
                .InputControlType = InputControlTypeEnum.ComboBox
                .ForceTextValueColorToSwitchColor = True
                .PermanentBgColor = globalItemGroup_5_BackgroundColoR_
                .SyntaxPosition = 13
                ' ReDim with upper bound 2 makes three entries, 0 to 2, and Count is set to 3 to
                ' match.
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
            '/////////////////////////////////////////////////////////////////////////////////////////////////////
            With .Item(11)
                ' Help is the last row and the only one with ExecuteOnDBLClick and IsHelpItem; it
                ' sets no InputControlType and takes the highest SyntaxPosition, 14.
                .DisplayName = "Help"
                .Switch = "/?"
                .Index = 11
                .ExecuteOnDBLClick = True
                .IsHelpItem = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .SyntaxPosition = 14
            End With
        End With
    End Function

End Module
