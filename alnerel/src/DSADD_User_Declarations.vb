''' <summary>
''' Fills one node of the shared ADCommandsVirtualListviewTrEE_ tree with the 44 parameter entries
''' of the DSADD User command. The node is reached by Item(parentIndeX_), then sub-item 0, then
''' sub-item 5. InitializeDSADDUser first sizes that node's SubCommandsCollection and sets its
''' header fields. It then stores one MyCommandItem per slot, each giving a label, switch, input
''' control, colour group and SyntaxPosition. The With block must run first because it creates the
''' array that every later assignment writes into by index, and the parent path must already exist
''' in the tree.
''' </summary>
Module DSADD_User_Declarations
    ''' <summary>
    ''' Writes its result straight into the global tree rather than into a local collection. Every
    ''' assignment uses the same path ending in SubCommandsCollection.Item(5), so parentIndeX_ alone
    ''' picks which top-level node receives the DSADD User list. Calling it again gives that node a
    ''' new 44-slot array, and the old items are no longer held by the node.
    ''' </summary>
    Public Function InitializeDSADDUser(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        'ads user


        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection
            ' Count must match the array made on the last line of this block. New
            ' MyCommandItem(43) {} has upper bound 43, giving 44 slots numbered 0 to 43. Adding a
            ' parameter means raising both numbers together and storing the new item in a slot
            ' inside that range.
            .Count = 44
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 lies outside the slot range 0 to 43, so no item starts out as the selected one.
            .CurrentlySelectedItemIndex = -1
            .ParentName = "DSADD User"
            ' Replaces the node's item array with 44 empty slots. The assignments below write into
            ' this array by index, so this line has to come before them.
            .Item = New MyCommandItem(43) {}
        End With
        '*** don't remove it ***
        Dim item0 As MyCommandItem
        ' Item 0 is the only entry that sets no Switch and the only one marked IsRequired. Its
        ' SyntaxPosition of 3 is the lowest in the whole list.
        item0.DisplayName = "User DN"
        ' Index always equals the array slot the item is stored in. The same holds for every item
        ' below, so a new item must keep its Index, its slot number and its variable suffix equal.
        item0.Index = 0
        item0.InputControlType = InputControlTypeEnum.TextBox
        ' Slots 0 to 10 share the group 1 background colour. The next colour group starts at slot
        ' 11.
        item0.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' AutoQuote is set on every item except Quiet Mode, Input/Output Format and Help, which
        ' are the checkbox, the format combo and the help entry.
        item0.AutoQuote = True
        ' SyntaxPosition is the slot number plus 3 for slots 0 to 33, and the slot number plus 2
        ' from slot 34 on. For example, slot 10 gets 13, slot 33 gets 36 and slot 43 gets 45.
        item0.SyntaxPosition = 3
        item0.IsRequired = True
        ' Stores the finished item in slot 0 of the array created in the With block. Each later
        ' item follows the same pattern with its own slot number.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0) = item0
        Dim item1 As MyCommandItem
        item1.DisplayName = "Sam Name"
        ' Each itemN is a separate local, so any field an item does not set, such as IsRequired or
        ' BrowseDialogType, keeps its default value.
        item1.Switch = "-samid"
        item1.Index = 1
        item1.InputControlType = InputControlTypeEnum.TextBox
        item1.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item1.AutoQuote = True
        item1.SyntaxPosition = 4
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1) = item1
        Dim item2 As MyCommandItem
        item2.DisplayName = "User Principal Name"
        item2.Switch = "-upn"
        item2.Index = 2
        item2.InputControlType = InputControlTypeEnum.TextBox
        item2.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item2.AutoQuote = True
        item2.SyntaxPosition = 5
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2) = item2
        Dim item3 As MyCommandItem
        item3.DisplayName = "First Name"
        item3.Switch = "-fn"
        item3.Index = 3
        item3.InputControlType = InputControlTypeEnum.TextBox
        item3.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item3.AutoQuote = True
        item3.SyntaxPosition = 6
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3) = item3
        Dim item4 As MyCommandItem
        item4.DisplayName = "Middle Initial"
        item4.Switch = "-mi"
        item4.Index = 4
        item4.InputControlType = InputControlTypeEnum.TextBox
        item4.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item4.AutoQuote = True
        item4.SyntaxPosition = 7
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.Item(4) = item4
        Dim item5 As MyCommandItem
        item5.DisplayName = "Last Name"
        item5.Switch = "-ln"
        item5.Index = 5
        item5.InputControlType = InputControlTypeEnum.TextBox
        item5.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item5.AutoQuote = True
        item5.SyntaxPosition = 8
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.Item(5) = item5
        Dim item6 As MyCommandItem
        item6.DisplayName = "Display Name"
        item6.Switch = "-display"
        item6.Index = 6
        item6.InputControlType = InputControlTypeEnum.TextBox
        item6.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item6.AutoQuote = True
        item6.SyntaxPosition = 9
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.Item(6) = item6
        Dim item7 As MyCommandItem
        item7.DisplayName = "Employee ID"
        item7.Switch = "-empid"
        item7.Index = 7
        item7.InputControlType = InputControlTypeEnum.TextBox
        item7.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item7.AutoQuote = True
        item7.SyntaxPosition = 10
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.Item(7) = item7
        Dim item8 As MyCommandItem
        item8.DisplayName = "Password"
        item8.Switch = "-pwd"
        item8.Index = 8
        ' IsPassword is set on only two items: this account password and the connection Password
        ' at slot 37.
        item8.IsPassword = True
        item8.InputControlType = InputControlTypeEnum.TextBox
        item8.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item8.AutoQuote = True
        item8.SyntaxPosition = 11
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.Item(8) = item8
        Dim item9 As MyCommandItem
        item9.DisplayName = "Description"
        item9.Switch = "-desc"
        item9.Index = 9
        item9.InputControlType = InputControlTypeEnum.TextBox
        item9.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item9.AutoQuote = True
        item9.SyntaxPosition = 12
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.Item(9) = item9
        Dim item10 As MyCommandItem
        item10.DisplayName = "Group Membership"
        ' Group Membership is entered as plain text like the fields above it. It is the last item
        ' in colour group 1.
        item10.Switch = "-memberof"
        item10.Index = 10
        item10.InputControlType = InputControlTypeEnum.TextBox
        item10.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item10.AutoQuote = True
        item10.SyntaxPosition = 13
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.Item(10) = item10
        '***group 2-----------
        Dim item11 As MyCommandItem
        ' Slots 11 to 27 take the group 2 colour, and so do the phonetic items at slots 40 to 42.
        ' Colour groups therefore do not simply follow slot order.
        item11.DisplayName = "Office"
        item11.Switch = "-office"
        item11.Index = 11
        item11.InputControlType = InputControlTypeEnum.TextBox
        item11.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        item11.AutoQuote = True
        item11.SyntaxPosition = 14
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.Item(11) = item11
        Dim item12 As MyCommandItem
        item12.DisplayName = "Phone Number"
        item12.Switch = "-tel"
        item12.Index = 12
        item12.InputControlType = InputControlTypeEnum.TextBox
        item12.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        item12.AutoQuote = True
        item12.SyntaxPosition = 15
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.Item(12) = item12
        Dim item13 As MyCommandItem
        item13.DisplayName = "Email"
        item13.Switch = "-email"
        item13.Index = 13
        item13.InputControlType = InputControlTypeEnum.TextBox
        item13.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        item13.AutoQuote = True
        item13.SyntaxPosition = 16
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.Item(13) = item13
        Dim item14 As MyCommandItem
        item14.DisplayName = "Home Phone"
        item14.Switch = "-hometel"
        item14.Index = 14
        item14.InputControlType = InputControlTypeEnum.TextBox
        item14.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        item14.AutoQuote = True
        item14.SyntaxPosition = 17
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.Item(14) = item14
        Dim item15 As MyCommandItem
        item15.DisplayName = "Pager Number"
        item15.Switch = "-pager"
        item15.Index = 15
        item15.InputControlType = InputControlTypeEnum.TextBox
        item15.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        item15.AutoQuote = True
        item15.SyntaxPosition = 18
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.Item(15) = item15
        Dim item16 As MyCommandItem
        item16.DisplayName = "Cell Phone Number"
        item16.Switch = "-mobile"
        item16.Index = 16
        item16.InputControlType = InputControlTypeEnum.TextBox
        item16.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        item16.AutoQuote = True
        item16.SyntaxPosition = 19
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.Item(16) = item16
        Dim item17 As MyCommandItem
        item17.DisplayName = "Fax Number"
        item17.Switch = "-fax"
        item17.Index = 17
        item17.InputControlType = InputControlTypeEnum.TextBox
        item17.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        item17.AutoQuote = True
        item17.SyntaxPosition = 20
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.Item(17) = item17
        Dim item18 As MyCommandItem
        item18.DisplayName = "IP Phone Number"
        item18.Switch = "-iptel"
        item18.Index = 18
        item18.InputControlType = InputControlTypeEnum.TextBox
        item18.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        item18.AutoQuote = True
        item18.SyntaxPosition = 21
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.Item(18) = item18
        Dim item19 As MyCommandItem
        item19.DisplayName = "Web Page"
        item19.Switch = "-webpg"
        item19.Index = 19
        item19.InputControlType = InputControlTypeEnum.TextBox
        item19.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        item19.AutoQuote = True
        item19.SyntaxPosition = 22
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.Item(19) = item19
        Dim item20 As MyCommandItem
        item20.DisplayName = "Title"
        item20.Switch = "-title"
        item20.Index = 20
        item20.InputControlType = InputControlTypeEnum.TextBox
        item20.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        item20.AutoQuote = True
        item20.SyntaxPosition = 23
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.Item(20) = item20
        Dim item21 As MyCommandItem
        item21.DisplayName = "Department"
        item21.Switch = "-dept"
        item21.Index = 21
        item21.InputControlType = InputControlTypeEnum.TextBox
        item21.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        item21.AutoQuote = True
        item21.SyntaxPosition = 24
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.Item(21) = item21
        Dim item22 As MyCommandItem
        item22.DisplayName = "Company"
        item22.Switch = "-company"
        item22.Index = 22
        item22.InputControlType = InputControlTypeEnum.TextBox
        item22.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        item22.AutoQuote = True
        item22.SyntaxPosition = 25
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.Item(22) = item22
        Dim item23 As MyCommandItem
        item23.DisplayName = "Manager"
        item23.Switch = "-mgr"
        item23.Index = 23
        item23.InputControlType = InputControlTypeEnum.TextBox
        item23.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        item23.AutoQuote = True
        item23.SyntaxPosition = 26
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.Item(23) = item23
        Dim item24 As MyCommandItem
        item24.DisplayName = "Home Directory"
        item24.Switch = "-hmdir"
        item24.Index = 24
        ' A Folder browse dialog is set on Home Directory, Profile Path and Script Path only. Home
        ' Drive at slot 25 has none.
        item24.BrowseDialogType = BrowseDialogTypeStruct.Folder
        item24.InputControlType = InputControlTypeEnum.TextBox
        item24.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        item24.AutoQuote = True
        item24.SyntaxPosition = 27
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.Item(24) = item24
        Dim item25 As MyCommandItem
        item25.DisplayName = "Home Drive"
        item25.Switch = "-hmdrv"
        item25.Index = 25
        item25.InputControlType = InputControlTypeEnum.TextBox
        item25.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        item25.AutoQuote = True
        item25.SyntaxPosition = 28
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.Item(25) = item25
        Dim item26 As MyCommandItem
        item26.DisplayName = "Profile Path"
        item26.Switch = "-profile"
        item26.Index = 26
        item26.BrowseDialogType = BrowseDialogTypeStruct.Folder
        item26.InputControlType = InputControlTypeEnum.TextBox
        item26.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        item26.AutoQuote = True
        item26.SyntaxPosition = 29
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.Item(26) = item26
        Dim item27 As MyCommandItem
        item27.DisplayName = "Script Path"
        item27.Switch = "-loscr"
        item27.Index = 27
        item27.InputControlType = InputControlTypeEnum.TextBox
        item27.BrowseDialogType = BrowseDialogTypeStruct.Folder
        item27.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        item27.AutoQuote = True
        item27.SyntaxPosition = 30
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.Item(27) = item27
        Dim item28 As MyCommandItem
        item28.DisplayName = "Must Change password"
        item28.Switch = "-mustchpwd"
        ' The same yesNoCombO_ list is given to slots 28, 29, 30, 31 and 33, each with
        ' InputControlType set to ComboBox.
        item28.ComboBoxItems = yesNoCombO_
        item28.Index = 28
        item28.InputControlType = InputControlTypeEnum.ComboBox
        ' Slots 28 to 33 form the group 3 colour block of account flags.
        item28.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        item28.AutoQuote = True
        item28.SyntaxPosition = 31
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.Item(28) = item28
        Dim item29 As MyCommandItem
        item29.DisplayName = "Can Change password"
        item29.Switch = "-canchpwd"
        item29.ComboBoxItems = yesNoCombO_
        item29.Index = 29
        item29.InputControlType = InputControlTypeEnum.ComboBox
        item29.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        item29.AutoQuote = True
        item29.SyntaxPosition = 32
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.Item(29) = item29
        Dim item30 As MyCommandItem
        item30.DisplayName = "Reversible Password"
        item30.Switch = "-reversiblepwd"
        item30.ComboBoxItems = yesNoCombO_
        item30.Index = 30
        item30.InputControlType = InputControlTypeEnum.ComboBox
        item30.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        item30.AutoQuote = True
        item30.SyntaxPosition = 33
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.Item(30) = item30
        Dim item31 As MyCommandItem
        item31.DisplayName = "password Never Expires"
        item31.Switch = "-pwdneverexpires"
        item31.ComboBoxItems = yesNoCombO_
        item31.Index = 31
        item31.InputControlType = InputControlTypeEnum.ComboBox
        item31.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        item31.AutoQuote = True
        item31.SyntaxPosition = 34
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.Item(31) = item31
        Dim item32 As MyCommandItem
        item32.DisplayName = "Account Expires"
        item32.Switch = "-acctexpires"
        item32.Index = 32
        ' Account Expires is the only group 3 item entered as text rather than chosen from
        ' yesNoCombO_.
        item32.InputControlType = InputControlTypeEnum.TextBox
        item32.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        item32.AutoQuote = True
        item32.SyntaxPosition = 35
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.Item(32) = item32
        Dim item33 As MyCommandItem
        item33.DisplayName = "Account Disabled"
        item33.Switch = "-disabled"
        item33.ComboBoxItems = yesNoCombO_
        item33.Index = 33
        item33.InputControlType = InputControlTypeEnum.ComboBox
        item33.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        item33.AutoQuote = True
        item33.SyntaxPosition = 36
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.Item(33) = item33
        '----------------------------------------------------
        Dim item34 As MyCommandItem
        item34.DisplayName = "Server"
        item34.Switch = "-s"
        item34.Index = 34
        ' Slots 34 to 38 are the only items that set SharedValuesGroupIndex, numbered 68 to 72 in
        ' slot order. Every other item leaves it at its default.
        item34.SharedValuesGroupIndex = 68
        item34.InputControlType = InputControlTypeEnum.TextBox
        ' Server lists -d- here, and Domain at slot 35 lists -s-. Each ExclusiveList names the
        ' other item's switch followed by a trailing hyphen, so the two entries point at each
        ' other.
        item34.ExclusiveList = "-d-"
        item34.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        item34.AutoQuote = True
        item34.SyntaxPosition = 36
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.Item(34) = item34
        '----------------------------------------------------
        Dim item35 As MyCommandItem
        item35.DisplayName = "Domain"
        item35.Switch = "-d"
        item35.Index = 35
        item35.SharedValuesGroupIndex = 69
        item35.InputControlType = InputControlTypeEnum.TextBox
        ' Mirrors slot 34. Changing either switch means updating the ExclusiveList of the other
        ' item to match.
        item35.ExclusiveList = "-s-"
        item35.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        item35.AutoQuote = True
        item35.SyntaxPosition = 37
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.Item(35) = item35
        '----------------------------------------------------
        Dim item36 As MyCommandItem
        item36.DisplayName = "Connect as User"
        item36.Switch = "-u"
        item36.Index = 36
        item36.SharedValuesGroupIndex = 70
        ' This is the only item with the Users browse dialog. The other browse-enabled items use
        ' Folder.
        item36.BrowseDialogType = BrowseDialogTypeStruct.Users
        item36.InputControlType = InputControlTypeEnum.TextBox
        item36.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        item36.AutoQuote = True
        item36.SyntaxPosition = 38
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.Item(36) = item36
        '----------------------------------------------------
        Dim item37 As MyCommandItem
        item37.DisplayName = "Password"
        item37.Switch = "-p"
        item37.Index = 37
        item37.SharedValuesGroupIndex = 71
        item37.InputControlType = InputControlTypeEnum.TextBox
        ' IsPassword marks this connection credential the same way as the account password at slot
        ' 8.
        item37.IsPassword = True
        item37.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        item37.AutoQuote = True
        item37.SyntaxPosition = 39
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.Item(37) = item37
        '----------------------------------------------------
        Dim item38 As MyCommandItem
        item38.DisplayName = "Quiet Mode"
        item38.Switch = "-q"
        item38.Index = 38
        item38.SharedValuesGroupIndex = 72
        ' Quiet Mode is the only CheckBox item in the list, and it sets no AutoQuote.
        item38.InputControlType = InputControlTypeEnum.CheckBox
        item38.PermanentBgColor = globalItemGroup_5_BackgroundColoR_
        item38.SyntaxPosition = 40
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.Item(38) = item38
        '----------------------------------------------------
        Dim item39 As MyCommandItem
        item39.DisplayName = "Input/Output Format"
        ' Switch is left empty here. The switches -uc, -uco and -uci are stored on the three combo
        ' entries below instead.
        item39.Switch = ""
        item39.Index = 39
        item39.InputControlType = InputControlTypeEnum.ComboBox
        ' This is the only item in the list that sets ForceTextValueColorToSwitchColor.
        item39.ForceTextValueColorToSwitchColor = True
        item39.PermanentBgColor = globalItemGroup_5_BackgroundColoR_
        item39.SyntaxPosition = 41
        ' Unlike the yes/no items, this item builds its own list. Upper bound 2 gives entries 0 to
        ' 2, which matches Count = 3 on the next line, so both must change together when an entry
        ' is added.
        item39.ComboBoxItems.Item = New MyComboBoxItemStruct(2) {}
        item39.ComboBoxItems.Count = 3
        item39.ComboBoxItems.Item(0).DisplayName = "UC"
        item39.ComboBoxItems.Item(0).Switch = "-uc"
        item39.ComboBoxItems.Item(1).DisplayName = "UCO"
        item39.ComboBoxItems.Item(1).Switch = "-uco"
        item39.ComboBoxItems.Item(2).DisplayName = "UCI"
        item39.ComboBoxItems.Item(2).Switch = "-uci"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.Item(39) = item39
        'Phonetic Items
        Dim item40 As MyCommandItem
        ' Slots 40 to 42 come after the connection and format options, but they take the group 2
        ' colour and SyntaxPositions 42 to 44. That places them after Input/Output Format at 41
        ' and before Help at 45.
        item40.DisplayName = "First Name Phonetic"
        item40.Switch = "-fnp"
        item40.Index = 40
        item40.InputControlType = InputControlTypeEnum.TextBox
        item40.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        item40.AutoQuote = True
        item40.SyntaxPosition = 42
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.Item(40) = item40
        Dim item41 As MyCommandItem
        item41.DisplayName = "Last Name Phonetic"
        item41.Switch = "-lnp"
        item41.Index = 41
        item41.InputControlType = InputControlTypeEnum.TextBox
        item41.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        item41.AutoQuote = True
        item41.SyntaxPosition = 43
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.Item(41) = item41
        Dim item42 As MyCommandItem
        item42.DisplayName = "Display Name Phonetic"
        item42.Switch = "-displayp"
        item42.Index = 42
        item42.InputControlType = InputControlTypeEnum.TextBox
        item42.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        item42.AutoQuote = True
        item42.SyntaxPosition = 44
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.Item(42) = item42
        'add the help item at last 
        Dim item43 As MyCommandItem
        ' Help sets no InputControlType, so it keeps that enum's default value. It is the only
        ' item with ExecuteOnDBLClick and IsHelpItem set.
        item43.DisplayName = "Help"
        item43.Switch = "/?"
        item43.Index = 43
        item43.ExecuteOnDBLClick = True
        item43.IsHelpItem = True
        ' Help is the only item using globalHelpItemBackgroundColoR_ rather than one of the five
        ' group colours.
        item43.PermanentBgColor = globalHelpItemBackgroundColoR_
        ' 45 is the highest SyntaxPosition in the list.
        item43.SyntaxPosition = 45
        ' Fills slot 43, the last index of the array. All 44 slots counted by Count now hold an
        ' item.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.Item(43) = item43

    End Function

End Module
