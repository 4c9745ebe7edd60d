' Fills the leaf list at sub-list 6 of sub-list 1 under
' ADCommandsVirtualListviewTrEE_.Item(parentIndeX_) with the fourteen option entries for DSGET
' Subnet. It follows the same steps as the Site list: set the header fields, allocate the array,
' then build one local MyCommandItem per slot and store it at its Index. It differs in its display
' flags, which are Locations and Sites instead of Auto-Topology, Cache Groups and preferred global
' catalog site. As a result, the connection, output and Help entries sit one slot and one position
' lower than their Site counterparts. As with the Site list, the parent path for parentIndeX_ must
' already exist.
Imports alnerel.Declarations


Module DSGET_Subnet_Descriptions


    Public Function InitializeDSGETSubnet(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        ' Count 14 must equal the number of slots allocated below (bound 13, so slots 0 through
        ' 13). The Site list needs 15 because it has one more display flag.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(6).SubCommandsCollection.Count = 14
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(6).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(6).SubCommandsCollection.IsEndOfBranch = True
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(6).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        ' -1 is outside the slot range 0–13, so the list starts with nothing selected.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(6).SubCommandsCollection.ParentName = "DSGET Subnet"

        ' 13 is the last index, giving the 14 slots Count declares. Every one is filled below,
        ' with Help at 13.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(6).SubCommandsCollection.Item = New MyCommandItem( _
                                                                                                                                        13) {}

        'Create: Command1Item0Declaration
        Dim Command1Item0Declaration As New MyCommandItem
        ' As in the Site list, item 0 is the only entry without a Switch and the only one marked
        ' IsRequired. It is also one of the TextBox entries with AutoQuote.
        Command1Item0Declaration.DisplayName = "Subnet CN(s)"
        Command1Item0Declaration.Index = 0
        Command1Item0Declaration.InputControlType = InputControlTypeEnum.TextBox
        Command1Item0Declaration.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Command1Item0Declaration.AutoQuote = True
        ' SyntaxPosition is Index plus 3 throughout: Server at index 5 gets 8, and Help at 13 gets
        ' 16. Inserting an entry means shifting all later positions.
        Command1Item0Declaration.SyntaxPosition = 3
        Command1Item0Declaration.IsRequired = True
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0) = Command1Item0Declaration


        'Create: Command1Item1Declaration
        Dim Command1Item1Declaration As New MyCommandItem
        Command1Item1Declaration.DisplayName = "Display DNs"
        Command1Item1Declaration.Switch = "-dn"
        Command1Item1Declaration.Index = 1
        Command1Item1Declaration.InputControlType = InputControlTypeEnum.CheckBox
        Command1Item1Declaration.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        Command1Item1Declaration.SyntaxPosition = 4
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1) = Command1Item1Declaration
        'Create: Command1Item2Declaration
        Dim Command1Item2Declaration As New MyCommandItem
        Command1Item2Declaration.DisplayName = "Display Descriptions"
        Command1Item2Declaration.Switch = "-desc"
        Command1Item2Declaration.Index = 2
        Command1Item2Declaration.InputControlType = InputControlTypeEnum.CheckBox
        Command1Item2Declaration.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        Command1Item2Declaration.SyntaxPosition = 5
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2) = Command1Item2Declaration

        'Create: Command1Item3Declaration
        Dim Command1Item3Declaration As New MyCommandItem
        ' Locations and Sites fill slots 3 and 4. Every entry after them is one slot and one
        ' position lower than the matching entry in the Site list.
        Command1Item3Declaration.DisplayName = "Display Locations"
        Command1Item3Declaration.Switch = "-loc"
        Command1Item3Declaration.Index = 3
        Command1Item3Declaration.InputControlType = InputControlTypeEnum.CheckBox
        Command1Item3Declaration.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        Command1Item3Declaration.SyntaxPosition = 6
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(6).SubCommandsCollection.Item(3) = Command1Item3Declaration

        'Create: Command1Item4Declaration
        Dim Command1Item4Declaration As New MyCommandItem
        Command1Item4Declaration.DisplayName = "Display Sites"
        Command1Item4Declaration.Switch = "-site"
        Command1Item4Declaration.Index = 4
        Command1Item4Declaration.InputControlType = InputControlTypeEnum.CheckBox
        Command1Item4Declaration.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        Command1Item4Declaration.SyntaxPosition = 7
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(6).SubCommandsCollection.Item(4) = Command1Item4Declaration

        'Create: Command1Item5Declaration
        Dim Command1Item5Declaration As New MyCommandItem
        Command1Item5Declaration.DisplayName = "Server"
        Command1Item5Declaration.Switch = "-s"
        ' The connection entries reuse SharedValuesGroupIndex 68 to 71, and Quiet Mode reuses 72.
        ' These are the same numbers the Site list gives the same switches.
        Command1Item5Declaration.SharedValuesGroupIndex = 68
        Command1Item5Declaration.Index = 5
        Command1Item5Declaration.InputControlType = InputControlTypeEnum.TextBox
        ' Server and Domain each list the other's switch plus a trailing dash ("-d-" and "-s-").
        ' Changing either switch means updating the other entry's ExclusiveList.
        Command1Item5Declaration.ExclusiveList = "-d-"
        Command1Item5Declaration.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        Command1Item5Declaration.AutoQuote = True
        Command1Item5Declaration.SyntaxPosition = 8
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5) = Command1Item5Declaration

        'Create: Command1Item6Declaration
        Dim Command1Item6Declaration As New MyCommandItem
        Command1Item6Declaration.DisplayName = "Domain"
        Command1Item6Declaration.Switch = "-d"
        Command1Item6Declaration.Index = 6
        Command1Item6Declaration.SharedValuesGroupIndex = 69
        Command1Item6Declaration.InputControlType = InputControlTypeEnum.TextBox
        Command1Item6Declaration.ExclusiveList = "-s-"
        Command1Item6Declaration.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        Command1Item6Declaration.AutoQuote = True
        Command1Item6Declaration.SyntaxPosition = 9
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(6).SubCommandsCollection.Item(6) = Command1Item6Declaration

        'Create: Command1Item7Declaration
        Dim Command1Item7Declaration As New MyCommandItem
        Command1Item7Declaration.DisplayName = "Connect as User"
        Command1Item7Declaration.Switch = "-u"
        Command1Item7Declaration.Index = 7
        Command1Item7Declaration.SharedValuesGroupIndex = 70
        ' Only this entry sets BrowseDialogType, choosing Users.
        Command1Item7Declaration.BrowseDialogType = BrowseDialogTypeStruct.Users
        Command1Item7Declaration.InputControlType = InputControlTypeEnum.TextBox
        Command1Item7Declaration.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        Command1Item7Declaration.AutoQuote = True
        Command1Item7Declaration.SyntaxPosition = 10
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(6).SubCommandsCollection.Item(7) = Command1Item7Declaration

        'Create: Command1Item8Declaration
        Dim Command1Item8Declaration As New MyCommandItem
        Command1Item8Declaration.DisplayName = "Password"
        Command1Item8Declaration.Switch = "-p"
        Command1Item8Declaration.Index = 8
        Command1Item8Declaration.SharedValuesGroupIndex = 71
        Command1Item8Declaration.InputControlType = InputControlTypeEnum.TextBox
        ' IsPassword is set on this entry alone. Apart from that it matches the other colour group
        ' 4 TextBoxes.
        Command1Item8Declaration.IsPassword = True
        Command1Item8Declaration.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        Command1Item8Declaration.AutoQuote = True
        Command1Item8Declaration.SyntaxPosition = 11
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(6).SubCommandsCollection.Item(8) = Command1Item8Declaration

        'Create: Command1Item9Declaration
        Dim Command1Item9Declaration As New MyCommandItem
        Command1Item9Declaration.DisplayName = "Continuous Mode"
        Command1Item9Declaration.Switch = "-c"
        Command1Item9Declaration.Index = 9
        Command1Item9Declaration.InputControlType = InputControlTypeEnum.CheckBox
        ' Items 9 to 12 form colour group 5. Only Quiet Mode among them has a shared-values group.
        Command1Item9Declaration.PermanentBgColor = globalItemGroup_5_BackgroundColoR_
        Command1Item9Declaration.SyntaxPosition = 12
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9) = Command1Item9Declaration

        'Create: Command1Item10Declaration
        Dim Command1Item10Declaration As New MyCommandItem
        Command1Item10Declaration.DisplayName = "Quiet Mode"
        Command1Item10Declaration.Switch = "-q"
        Command1Item10Declaration.Index = 10
        Command1Item10Declaration.SharedValuesGroupIndex = 72
        Command1Item10Declaration.InputControlType = InputControlTypeEnum.CheckBox
        Command1Item10Declaration.PermanentBgColor = globalItemGroup_5_BackgroundColoR_
        Command1Item10Declaration.SyntaxPosition = 13
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10) = Command1Item10Declaration

        'Create: Command1Item12Declaration
        Dim Command1Item12Declaration As New MyCommandItem
        Command1Item12Declaration.DisplayName = "List Output"
        Command1Item12Declaration.Switch = "-l"
        ' The local's name is one off from its slot: both Index and the subscript are 11. The same
        ' holds for the format entry named 13, which goes to slot 12.
        Command1Item12Declaration.Index = 11
        Command1Item12Declaration.InputControlType = InputControlTypeEnum.CheckBox
        Command1Item12Declaration.PermanentBgColor = globalItemGroup_5_BackgroundColoR_
        Command1Item12Declaration.SyntaxPosition = 14
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(6).SubCommandsCollection.Item(11) = Command1Item12Declaration


        'Create: Command1Item13Declaration
        Dim Command1Item13Declaration As New MyCommandItem
        Command1Item13Declaration.DisplayName = "Input/Output Format"
        ' The empty Switch leaves the switch text to the three combo entries -uc, -uco and -uci.
        Command1Item13Declaration.Switch = ""
        Command1Item13Declaration.Index = 12
        Command1Item13Declaration.InputControlType = InputControlTypeEnum.ComboBox
        Command1Item13Declaration.ForceTextValueColorToSwitchColor = True
        Command1Item13Declaration.PermanentBgColor = globalItemGroup_5_BackgroundColoR_
        Command1Item13Declaration.SyntaxPosition = 15

        ' The bound 2 gives three elements, matching Count = 3. The elements are written in place,
        ' so the array must be allocated before their fields are set.
        Command1Item13Declaration.ComboBoxItems.Item = New MyComboBoxItemStruct(2) {}
        Command1Item13Declaration.ComboBoxItems.Count = 3

        Command1Item13Declaration.ComboBoxItems.Item(0).DisplayName = "UC"
        Command1Item13Declaration.ComboBoxItems.Item(0).Switch = "-uc"
        Command1Item13Declaration.ComboBoxItems.Item(1).DisplayName = "UCO"
        Command1Item13Declaration.ComboBoxItems.Item(1).Switch = "-uco"
        Command1Item13Declaration.ComboBoxItems.Item(2).DisplayName = "UCI"
        Command1Item13Declaration.ComboBoxItems.Item(2).Switch = "-uci"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(6).SubCommandsCollection.Item(12) = Command1Item13Declaration

        'Create: Help Item
        Dim Command1HelpItemDeclaration As New MyCommandItem
        Command1HelpItemDeclaration.DisplayName = "Help"
        Command1HelpItemDeclaration.Switch = "/?"
        ' Help takes index 13, which is Count − 1, so it stays the final slot.
        Command1HelpItemDeclaration.Index = 13
        Command1HelpItemDeclaration.ExecuteOnDBLClick = True
        Command1HelpItemDeclaration.IsHelpItem = True
        Command1HelpItemDeclaration.PermanentBgColor = globalHelpItemBackgroundColoR_
        ' 16 = 13 + 3, continuing the position rule used by every entry above.
        Command1HelpItemDeclaration.SyntaxPosition = 16
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(6).SubCommandsCollection.Item(13) = Command1HelpItemDeclaration


    End Function

End Module
