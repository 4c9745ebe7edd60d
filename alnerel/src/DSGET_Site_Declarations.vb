' Fills one leaf list of the shared command tree, reached through
' ADCommandsVirtualListviewTrEE_.Item(parentIndeX_), then sub-list 1, then sub-list 7, with the
' fifteen option entries for DSGET Site. InitializeDSGETSite first sets the list's header fields
' and allocates its item array. It then builds each MyCommandItem in a local variable, setting its
' label, switch, control type, colour group and syntax position, and stores it in the slot that
' matches its Index. All of its effect comes from writing into that shared tree, so the parent
' path for parentIndeX_ must already exist before the call.
Imports alnerel.Declarations


Module DSGET_Site_Declarations


    Public Function InitializeDSGETSite(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        ' Count must equal the number of slots allocated below (bound 14, so slots 0 through 14).
        ' Adding or removing an option means changing Count, the array bound, and the Help entry's
        ' Index and SyntaxPosition together.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(7).SubCommandsCollection.Count = 15
        ' This list and the Subnet list both pair False here with IsEndOfBranch True. The User
        ' list reverses that pair, and its two entries each get their own initializer call.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(7).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(7).SubCommandsCollection.IsEndOfBranch = True
        ' -1 lies outside the slot range 0–14, so no slot is selected when the list is first
        ' built.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(7).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(7).SubCommandsCollection.ParentName = "DSGET Site"

        ' The number in the array declaration is the last index, not the length, so 14 yields the
        ' 15 slots that Count declares. Every slot is filled below, ending with Help at 14.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(7).SubCommandsCollection.Item = New MyCommandItem( _
                                                                                                                                        14) {}


        'Create: Command1Item0Declaration
        Dim Command1Item0Declaration As New MyCommandItem
        ' Unlike every other entry in this list, item 0 sets no Switch property. It is also the
        ' only entry marked IsRequired.
        Command1Item0Declaration.DisplayName = "Site CN(s)"
        Command1Item0Declaration.Index = 0
        Command1Item0Declaration.InputControlType = InputControlTypeEnum.TextBox
        Command1Item0Declaration.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' AutoQuote is set on every TextBox entry here (items 0, 6, 7, 8 and 9) and on no
        ' CheckBox, ComboBox or Help entry.
        Command1Item0Declaration.AutoQuote = True
        ' Positions run consecutively from 3, so each entry's SyntaxPosition is its Index plus 3:
        ' Server at index 6 gets 9, and Help at 14 gets 17. Inserting an entry in the middle means
        ' shifting every position after it.
        Command1Item0Declaration.SyntaxPosition = 3
        Command1Item0Declaration.IsRequired = True
        ' For every entry the array subscript, the Index value and the order of construction all
        ' agree; keep them equal when moving an entry.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0) = Command1Item0Declaration

        'Create: Command1Item1Declaration
        Dim Command1Item1Declaration As New MyCommandItem
        Command1Item1Declaration.DisplayName = "Display DNs"
        ' Items 1 to 5 are CheckBoxes in colour group 2 that carry only a switch, with no
        ' AutoQuote or shared-values group.
        Command1Item1Declaration.Switch = "-dn"
        Command1Item1Declaration.Index = 1
        Command1Item1Declaration.InputControlType = InputControlTypeEnum.CheckBox
        Command1Item1Declaration.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        Command1Item1Declaration.SyntaxPosition = 4
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(7).SubCommandsCollection.Item(1) = Command1Item1Declaration
        'Create: Command1Item2Declaration
        Dim Command1Item2Declaration As New MyCommandItem
        Command1Item2Declaration.DisplayName = "Display Descriptions"
        Command1Item2Declaration.Switch = "-desc"
        Command1Item2Declaration.Index = 2
        Command1Item2Declaration.InputControlType = InputControlTypeEnum.CheckBox
        Command1Item2Declaration.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        Command1Item2Declaration.SyntaxPosition = 5
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(7).SubCommandsCollection.Item(2) = Command1Item2Declaration

        'Create: Command1Item3Declaration
        Dim Command1Item3Declaration As New MyCommandItem
        Command1Item3Declaration.DisplayName = "Display Auto-Topology"
        Command1Item3Declaration.Switch = "-autotopology"
        Command1Item3Declaration.Index = 3
        Command1Item3Declaration.InputControlType = InputControlTypeEnum.CheckBox
        Command1Item3Declaration.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        Command1Item3Declaration.SyntaxPosition = 6
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(7).SubCommandsCollection.Item(3) = Command1Item3Declaration

        'Create: Command1Item4Declaration
        Dim Command1Item4Declaration As New MyCommandItem
        Command1Item4Declaration.DisplayName = "Display Cache Groups"
        Command1Item4Declaration.Switch = "-cachegroups"
        Command1Item4Declaration.Index = 4
        Command1Item4Declaration.InputControlType = InputControlTypeEnum.CheckBox
        Command1Item4Declaration.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        Command1Item4Declaration.SyntaxPosition = 7
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4) = Command1Item4Declaration

        'Create: Command1Item5Declaration
        Dim Command1Item5Declaration As New MyCommandItem
        Command1Item5Declaration.DisplayName = "Display preferred global catalog site"
        Command1Item5Declaration.Switch = "-prefgcsite"
        Command1Item5Declaration.Index = 5
        Command1Item5Declaration.InputControlType = InputControlTypeEnum.CheckBox
        Command1Item5Declaration.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        Command1Item5Declaration.SyntaxPosition = 8
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5) = Command1Item5Declaration

        'Create: Command1Item6Declaration
        Dim Command1Item6Declaration As New MyCommandItem
        Command1Item6Declaration.DisplayName = "Server"
        Command1Item6Declaration.Switch = "-s"
        ' Server, Domain, Connect as User and Password take SharedValuesGroupIndex 68 to 71, and
        ' Quiet Mode takes 72. The Subnet list puts the same five numbers on the same switches.
        Command1Item6Declaration.SharedValuesGroupIndex = 68
        Command1Item6Declaration.Index = 6
        Command1Item6Declaration.InputControlType = InputControlTypeEnum.TextBox
        ' Server's ExclusiveList names the Domain switch "-d" followed by a dash, and Domain's
        ' list names "-s" the same way, so the two entries point at each other. Renaming either
        ' switch means updating the other entry's list.
        Command1Item6Declaration.ExclusiveList = "-d-"
        Command1Item6Declaration.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        Command1Item6Declaration.AutoQuote = True
        Command1Item6Declaration.SyntaxPosition = 9
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(7).SubCommandsCollection.Item(6) = Command1Item6Declaration

        'Create: Command1Item7Declaration
        Dim Command1Item7Declaration As New MyCommandItem
        Command1Item7Declaration.DisplayName = "Domain"
        Command1Item7Declaration.Switch = "-d"
        Command1Item7Declaration.Index = 7
        Command1Item7Declaration.SharedValuesGroupIndex = 69
        Command1Item7Declaration.InputControlType = InputControlTypeEnum.TextBox
        Command1Item7Declaration.ExclusiveList = "-s-"
        Command1Item7Declaration.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        Command1Item7Declaration.AutoQuote = True
        Command1Item7Declaration.SyntaxPosition = 10
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(7).SubCommandsCollection.Item(7) = Command1Item7Declaration

        'Create: Command1Item8Declaration
        Dim Command1Item8Declaration As New MyCommandItem
        Command1Item8Declaration.DisplayName = "Connect as User"
        Command1Item8Declaration.Switch = "-u"
        Command1Item8Declaration.Index = 8
        Command1Item8Declaration.SharedValuesGroupIndex = 70
        ' This is the only entry that sets BrowseDialogType, choosing Users; the other entries
        ' leave it at its default.
        Command1Item8Declaration.BrowseDialogType = BrowseDialogTypeStruct.Users
        Command1Item8Declaration.InputControlType = InputControlTypeEnum.TextBox
        Command1Item8Declaration.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        Command1Item8Declaration.AutoQuote = True
        Command1Item8Declaration.SyntaxPosition = 11
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(7).SubCommandsCollection.Item(8) = Command1Item8Declaration

        'Create: Command1Item9Declaration
        Dim Command1Item9Declaration As New MyCommandItem
        Command1Item9Declaration.DisplayName = "Password"
        Command1Item9Declaration.Switch = "-p"
        Command1Item9Declaration.Index = 9
        Command1Item9Declaration.SharedValuesGroupIndex = 71
        Command1Item9Declaration.InputControlType = InputControlTypeEnum.TextBox
        ' IsPassword appears only here. Otherwise the entry uses the same TextBox, AutoQuote and
        ' colour group 4 as the other connection fields.
        Command1Item9Declaration.IsPassword = True
        Command1Item9Declaration.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        Command1Item9Declaration.AutoQuote = True
        Command1Item9Declaration.SyntaxPosition = 12
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(7).SubCommandsCollection.Item(9) = Command1Item9Declaration

        'Create: Command1Item10Declaration
        Dim Command1Item10Declaration As New MyCommandItem
        Command1Item10Declaration.DisplayName = "Continuous Mode"
        Command1Item10Declaration.Switch = "-c"
        Command1Item10Declaration.Index = 10
        Command1Item10Declaration.InputControlType = InputControlTypeEnum.CheckBox
        ' Items 10 to 13 form colour group 5. Of these, only Quiet Mode has a shared-values group.
        Command1Item10Declaration.PermanentBgColor = globalItemGroup_5_BackgroundColoR_
        Command1Item10Declaration.SyntaxPosition = 13
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(7).SubCommandsCollection.Item(10) = Command1Item10Declaration

        'Create: Command1Item11Declaration
        Dim Command1Item11Declaration As New MyCommandItem
        Command1Item11Declaration.DisplayName = "Quiet Mode"
        Command1Item11Declaration.Switch = "-q"
        Command1Item11Declaration.Index = 11
        Command1Item11Declaration.SharedValuesGroupIndex = 72
        Command1Item11Declaration.InputControlType = InputControlTypeEnum.CheckBox
        Command1Item11Declaration.PermanentBgColor = globalItemGroup_5_BackgroundColoR_
        Command1Item11Declaration.SyntaxPosition = 14
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(7).SubCommandsCollection.Item(11) = Command1Item11Declaration

        'Create: Command1Item12Declaration
        Dim Command1Item12Declaration As New MyCommandItem
        Command1Item12Declaration.DisplayName = "List Output"
        Command1Item12Declaration.Switch = "-l"
        Command1Item12Declaration.Index = 12
        Command1Item12Declaration.InputControlType = InputControlTypeEnum.CheckBox
        Command1Item12Declaration.PermanentBgColor = globalItemGroup_5_BackgroundColoR_
        Command1Item12Declaration.SyntaxPosition = 15
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(7).SubCommandsCollection.Item(12) = Command1Item12Declaration


        'Create: Command1Item13Declaration
        Dim Command1Item13Declaration As New MyCommandItem
        Command1Item13Declaration.DisplayName = "Input/Output Format"
        ' Switch is set to an empty string here, whereas item 0 leaves it unset. The switches -uc,
        ' -uco and -uci are held by the three combo entries below instead.
        Command1Item13Declaration.Switch = ""
        Command1Item13Declaration.Index = 13
        Command1Item13Declaration.InputControlType = InputControlTypeEnum.ComboBox
        ' Only this combo entry sets ForceTextValueColorToSwitchColor.
        Command1Item13Declaration.ForceTextValueColorToSwitchColor = True
        Command1Item13Declaration.PermanentBgColor = globalItemGroup_5_BackgroundColoR_
        Command1Item13Declaration.SyntaxPosition = 16

        ' The bound 2 gives three elements, matching Count = 3 on the next line, so adding a
        ' format means raising both. The elements are written in place through Item(i), so the
        ' array must exist before those assignments.
        Command1Item13Declaration.ComboBoxItems.Item = New MyComboBoxItemStruct(2) {}
        Command1Item13Declaration.ComboBoxItems.Count = 3

        Command1Item13Declaration.ComboBoxItems.Item(0).DisplayName = "UC"
        Command1Item13Declaration.ComboBoxItems.Item(0).Switch = "-uc"
        Command1Item13Declaration.ComboBoxItems.Item(1).DisplayName = "UCO"
        Command1Item13Declaration.ComboBoxItems.Item(1).Switch = "-uco"
        Command1Item13Declaration.ComboBoxItems.Item(2).DisplayName = "UCI"
        Command1Item13Declaration.ComboBoxItems.Item(2).Switch = "-uci"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(7).SubCommandsCollection.Item(13) = Command1Item13Declaration

        'Create: Help Item
        Dim Command1HelpItemDeclaration As New MyCommandItem
        Command1HelpItemDeclaration.DisplayName = "Help"
        ' Help takes the final slot and sets no InputControlType. It is marked with IsHelpItem and
        ' ExecuteOnDBLClick and carries "/?" as its switch.
        Command1HelpItemDeclaration.Switch = "/?"
        Command1HelpItemDeclaration.Index = 14
        Command1HelpItemDeclaration.ExecuteOnDBLClick = True
        Command1HelpItemDeclaration.IsHelpItem = True
        Command1HelpItemDeclaration.PermanentBgColor = globalHelpItemBackgroundColoR_
        ' 17 = 14 + 3, continuing the position rule. Help must stay at slot Count − 1 unless Count
        ' and the array bound change with it.
        Command1HelpItemDeclaration.SyntaxPosition = 17
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(7).SubCommandsCollection.Item(14) = Command1HelpItemDeclaration


    End Function

End Module
