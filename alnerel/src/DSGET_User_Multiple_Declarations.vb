''' <summary>
''' Builds the option list of a multiple-user DSGET query by writing fifty MyCommandItem entries
''' straight into a nested collection of the shared ADCommandsVirtualListviewTrEE_ tree. The one
''' function first sets collection-wide values, then gives the collection a fresh fifty-slot Item
''' array, and only then fills it. Each field is built in a reused temporary, given its name,
''' switch, input control, colour group and syntax position, and stored in its slot in order from 0
''' to 49. The tree and the colour globals must be set up before the call. Callers reach the
''' finished list through the tree, not the return value.
''' </summary>
Module DSGET_User_Multiple_Declarations

    ''' <summary>
    ''' Fills the option list of the multiple-user DSGET command in place, inside
    ''' ADCommandsVirtualListviewTrEE_ at the path Item(parentIndeX_), then sub-item 1, sub-item 5,
    ''' sub-item 1. That same path is written out in full on every setup line and in the With block
    ''' below. If the command moves in the tree, change it in all of them. parentIndeX_ and every
    ''' nested item on the path must already exist before this runs.
    ''' </summary>
    Public Function InitializeDSGETUserMultiple(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        'Inc:
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.Count = 50

        'setting properties to false, since they must he calculated on runtime:
        'ExtractDataOfSelectedItemOnly
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False

        'Setting properties After Initialization (must be final)
        'These properties should be set here in order to know the position of this command inside the views:
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.IsEndOfBranch = True
        ' -1 means no field is selected, because valid slots run only from 0 to 49.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.CurrentlySelectedItemIndex = -1

        ' After this label, the Item array is replaced by New MyCommandItem(49) {}, which holds 50
        ' slots numbered 0 to 49 and so matches the Count of 50 set earlier. That allocation has
        ' to come before the With block, because every .Item(n) store below writes into it, and a
        ' bound lower than 49 would make the later stores fail with an index error.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.ParentName = "DSGET User"

        'Initializing array size:
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.Item = New MyCommandItem(49) {}

        'tmp var:
        Dim tmpCommandItemHolder As MyCommandItem = Nothing

        ' Every item below keeps two rules. Index equals its slot in .Item, and SyntaxPosition is
        ' Index plus 4. For example, slot 0 has position 4, slot 38 has 42 and slot 49 has 53.
        ' Positions therefore rise in slot order. Inserting a field in the middle means
        ' renumbering the slot, Index and SyntaxPosition of every later item.
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection
            'Inc:
            tmpCommandItemHolder = New MyCommandItem
            ' This is the only item marked IsRequired and the only one that never sets a Switch.
            ' It takes typed input and has the lowest SyntaxPosition in the list.
            tmpCommandItemHolder.DisplayName = "User DN(s)"
            ' Index is written by hand, not taken from the slot, so it must stay equal to the
            ' number in this block's .Item store. Nothing in this function checks that the two
            ' agree.
            tmpCommandItemHolder.Index = 0
            ' This is a TextBox with no Switch, so the field gives typed text only. The only other
            ' field without a switch is Input/Output Format at slot 48, whose Switch is set to an
            ' empty string.
            tmpCommandItemHolder.InputControlType = InputControlTypeEnum.TextBox
            ' Colour group 1 is used by this field alone, which sets it apart from the group 2
            ' flags that follow.
            tmpCommandItemHolder.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' No item in this list uses positions 0 to 3. The numbering here starts at 4 and ends
            ' at 53.
            tmpCommandItemHolder.SyntaxPosition = 4
            tmpCommandItemHolder.IsRequired = True
            ' The next block points tmpCommandItemHolder at a fresh object before setting
            ' anything, so its settings go to the next field and leave the item stored here as it
            ' is. A copied block that dropped its New line would carry this item's values, such as
            ' IsRequired, into the next field.
            .Item(0) = tmpCommandItemHolder


            tmpCommandItemHolder = New MyCommandItem
            ' From here to slot 37, every display flag uses InputControlType 2 and the group 2
            ' colour. These items differ only in name, switch and position, so a new flag of this
            ' kind should follow the same pattern.
            tmpCommandItemHolder.DisplayName = "Display DNs"
            ' Switch texts in this list are all distinct, though some are prefixes of others: "-d"
            ' of "-dn" and "-dept", and "-display" of "-displayp". Only the whole string tells
            ' them apart.
            tmpCommandItemHolder.Switch = "-dn"
            tmpCommandItemHolder.Index = 1
            ' CheckBox is used by 42 of the 50 items: slots 1 to 37, 39, 40 and 45 to 47.
            tmpCommandItemHolder.InputControlType = InputControlTypeEnum.CheckBox
            tmpCommandItemHolder.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            tmpCommandItemHolder.SyntaxPosition = 5
            .Item(1) = tmpCommandItemHolder

            tmpCommandItemHolder = New MyCommandItem
            tmpCommandItemHolder.DisplayName = "Display Sam IDs"
            tmpCommandItemHolder.Switch = "-samid"
            tmpCommandItemHolder.Index = 2
            tmpCommandItemHolder.InputControlType = InputControlTypeEnum.CheckBox
            tmpCommandItemHolder.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            tmpCommandItemHolder.SyntaxPosition = 6
            .Item(2) = tmpCommandItemHolder

            tmpCommandItemHolder = New MyCommandItem
            tmpCommandItemHolder.DisplayName = "Display Security IDs"
            tmpCommandItemHolder.Switch = "-sid"
            tmpCommandItemHolder.Index = 3
            tmpCommandItemHolder.InputControlType = InputControlTypeEnum.CheckBox
            tmpCommandItemHolder.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            tmpCommandItemHolder.SyntaxPosition = 7
            .Item(3) = tmpCommandItemHolder

            tmpCommandItemHolder = New MyCommandItem
            tmpCommandItemHolder.DisplayName = "Display Descriptions"
            tmpCommandItemHolder.Switch = "-desc"
            tmpCommandItemHolder.Index = 4
            tmpCommandItemHolder.InputControlType = InputControlTypeEnum.CheckBox
            tmpCommandItemHolder.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            tmpCommandItemHolder.SyntaxPosition = 8
            .Item(4) = tmpCommandItemHolder

            tmpCommandItemHolder = New MyCommandItem
            tmpCommandItemHolder.DisplayName = "Display UPNs"
            tmpCommandItemHolder.Switch = "-upn"
            tmpCommandItemHolder.Index = 5
            tmpCommandItemHolder.InputControlType = InputControlTypeEnum.CheckBox
            tmpCommandItemHolder.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            tmpCommandItemHolder.SyntaxPosition = 9
            .Item(5) = tmpCommandItemHolder

            tmpCommandItemHolder = New MyCommandItem
            tmpCommandItemHolder.DisplayName = "Display First Names"
            tmpCommandItemHolder.Switch = "-fn"
            tmpCommandItemHolder.Index = 6
            tmpCommandItemHolder.InputControlType = InputControlTypeEnum.CheckBox
            tmpCommandItemHolder.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            tmpCommandItemHolder.SyntaxPosition = 10
            .Item(6) = tmpCommandItemHolder

            tmpCommandItemHolder = New MyCommandItem
            tmpCommandItemHolder.DisplayName = "Display Middle Initials"
            tmpCommandItemHolder.Switch = "-mi"
            tmpCommandItemHolder.Index = 7
            tmpCommandItemHolder.InputControlType = InputControlTypeEnum.CheckBox
            tmpCommandItemHolder.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            tmpCommandItemHolder.SyntaxPosition = 11
            .Item(7) = tmpCommandItemHolder

            tmpCommandItemHolder = New MyCommandItem
            tmpCommandItemHolder.DisplayName = "Display Last Names"
            tmpCommandItemHolder.Switch = "-ln"
            tmpCommandItemHolder.Index = 8
            tmpCommandItemHolder.InputControlType = InputControlTypeEnum.CheckBox
            tmpCommandItemHolder.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            tmpCommandItemHolder.SyntaxPosition = 12
            .Item(8) = tmpCommandItemHolder

            tmpCommandItemHolder = New MyCommandItem
            tmpCommandItemHolder.DisplayName = "Show Display Names"
            tmpCommandItemHolder.Switch = "-display"
            tmpCommandItemHolder.Index = 9
            tmpCommandItemHolder.InputControlType = InputControlTypeEnum.CheckBox
            tmpCommandItemHolder.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            tmpCommandItemHolder.SyntaxPosition = 13
            .Item(9) = tmpCommandItemHolder

            ' Slots 10 to 13 get their starting object from InitializeMyCommandItem instead of New
            ' MyCommandItem, then set the same kinds of properties as the neighbouring flags.
            ' Whatever that call gives a new item beyond what the constructor gives reaches these
            ' four fields only. When adding a flag, choose the starting form on purpose rather
            ' than copying whichever block is nearest.
            tmpCommandItemHolder = InitializeMyCommandItem()
            tmpCommandItemHolder.DisplayName = "Show phonetic first name"
            tmpCommandItemHolder.Switch = "-fnp"
            tmpCommandItemHolder.Index = 10
            tmpCommandItemHolder.InputControlType = InputControlTypeEnum.CheckBox
            tmpCommandItemHolder.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            tmpCommandItemHolder.SyntaxPosition = 14
            .Item(10) = tmpCommandItemHolder

            tmpCommandItemHolder = InitializeMyCommandItem()
            tmpCommandItemHolder.DisplayName = "Show phonetic last name"
            tmpCommandItemHolder.Switch = "-lnp"
            tmpCommandItemHolder.Index = 11
            tmpCommandItemHolder.InputControlType = InputControlTypeEnum.CheckBox
            tmpCommandItemHolder.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            tmpCommandItemHolder.SyntaxPosition = 15
            .Item(11) = tmpCommandItemHolder

            tmpCommandItemHolder = InitializeMyCommandItem()
            tmpCommandItemHolder.DisplayName = "Show phonetic display name"
            tmpCommandItemHolder.Switch = "-displayp"
            tmpCommandItemHolder.Index = 12
            tmpCommandItemHolder.InputControlType = InputControlTypeEnum.CheckBox
            tmpCommandItemHolder.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            tmpCommandItemHolder.SyntaxPosition = 16
            .Item(12) = tmpCommandItemHolder


            ' This is the fourth and last InitializeMyCommandItem block. From slot 14 the blocks
            ' go back to New MyCommandItem for the rest of the list, Help included.
            tmpCommandItemHolder = InitializeMyCommandItem()
            tmpCommandItemHolder.DisplayName = "Show effective password settings object"
            tmpCommandItemHolder.Switch = "-effectivepso"
            tmpCommandItemHolder.Index = 13
            tmpCommandItemHolder.InputControlType = InputControlTypeEnum.CheckBox
            tmpCommandItemHolder.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            tmpCommandItemHolder.SyntaxPosition = 17
            .Item(13) = tmpCommandItemHolder

            tmpCommandItemHolder = New MyCommandItem
            tmpCommandItemHolder.DisplayName = "Display Employee IDs"
            tmpCommandItemHolder.Switch = "-empid"
            tmpCommandItemHolder.Index = 14
            tmpCommandItemHolder.InputControlType = InputControlTypeEnum.CheckBox
            tmpCommandItemHolder.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            tmpCommandItemHolder.SyntaxPosition = 18
            .Item(14) = tmpCommandItemHolder

            tmpCommandItemHolder = New MyCommandItem
            tmpCommandItemHolder.DisplayName = "Display Offices"
            tmpCommandItemHolder.Switch = "-office"
            tmpCommandItemHolder.Index = 15
            tmpCommandItemHolder.InputControlType = InputControlTypeEnum.CheckBox
            tmpCommandItemHolder.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            tmpCommandItemHolder.SyntaxPosition = 19
            .Item(15) = tmpCommandItemHolder

            tmpCommandItemHolder = New MyCommandItem
            tmpCommandItemHolder.DisplayName = "Display Phone Numbers"
            tmpCommandItemHolder.Switch = "-tel"
            tmpCommandItemHolder.Index = 16
            tmpCommandItemHolder.InputControlType = InputControlTypeEnum.CheckBox
            tmpCommandItemHolder.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            tmpCommandItemHolder.SyntaxPosition = 20
            .Item(16) = tmpCommandItemHolder

            tmpCommandItemHolder = New MyCommandItem
            tmpCommandItemHolder.DisplayName = "Display Emails"
            tmpCommandItemHolder.Switch = "-email"
            tmpCommandItemHolder.Index = 17
            tmpCommandItemHolder.InputControlType = InputControlTypeEnum.CheckBox
            tmpCommandItemHolder.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            tmpCommandItemHolder.SyntaxPosition = 21
            .Item(17) = tmpCommandItemHolder

            tmpCommandItemHolder = New MyCommandItem
            tmpCommandItemHolder.DisplayName = "Display Home Phones"
            tmpCommandItemHolder.Switch = "-hometel"
            tmpCommandItemHolder.Index = 18
            tmpCommandItemHolder.InputControlType = InputControlTypeEnum.CheckBox
            tmpCommandItemHolder.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            tmpCommandItemHolder.SyntaxPosition = 22
            .Item(18) = tmpCommandItemHolder

            tmpCommandItemHolder = New MyCommandItem
            tmpCommandItemHolder.DisplayName = "Display Pager Numbers"
            tmpCommandItemHolder.Switch = "-pager"
            tmpCommandItemHolder.Index = 19
            tmpCommandItemHolder.InputControlType = InputControlTypeEnum.CheckBox
            tmpCommandItemHolder.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            tmpCommandItemHolder.SyntaxPosition = 23
            .Item(19) = tmpCommandItemHolder

            tmpCommandItemHolder = New MyCommandItem
            tmpCommandItemHolder.DisplayName = "Display Mobile Numbers"
            tmpCommandItemHolder.Switch = "-mobile"
            tmpCommandItemHolder.Index = 20
            tmpCommandItemHolder.InputControlType = InputControlTypeEnum.CheckBox
            tmpCommandItemHolder.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            tmpCommandItemHolder.SyntaxPosition = 24
            .Item(20) = tmpCommandItemHolder

            tmpCommandItemHolder = New MyCommandItem
            tmpCommandItemHolder.DisplayName = "Display Fax Numbers"
            tmpCommandItemHolder.Switch = "-fax"
            tmpCommandItemHolder.Index = 21
            tmpCommandItemHolder.InputControlType = InputControlTypeEnum.CheckBox
            tmpCommandItemHolder.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            tmpCommandItemHolder.SyntaxPosition = 25
            .Item(21) = tmpCommandItemHolder

            tmpCommandItemHolder = New MyCommandItem
            tmpCommandItemHolder.DisplayName = "Display IP Phones"
            tmpCommandItemHolder.Switch = "-iptel"
            tmpCommandItemHolder.Index = 22
            tmpCommandItemHolder.InputControlType = InputControlTypeEnum.CheckBox
            tmpCommandItemHolder.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            tmpCommandItemHolder.SyntaxPosition = 26
            .Item(22) = tmpCommandItemHolder

            tmpCommandItemHolder = New MyCommandItem
            tmpCommandItemHolder.DisplayName = "Display Web Pages"
            tmpCommandItemHolder.Switch = "-webpg"
            tmpCommandItemHolder.Index = 23
            tmpCommandItemHolder.InputControlType = InputControlTypeEnum.CheckBox
            tmpCommandItemHolder.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            tmpCommandItemHolder.SyntaxPosition = 27
            .Item(23) = tmpCommandItemHolder

            tmpCommandItemHolder = New MyCommandItem
            tmpCommandItemHolder.DisplayName = "Display Titles"
            tmpCommandItemHolder.Switch = "-title"
            tmpCommandItemHolder.Index = 24
            tmpCommandItemHolder.InputControlType = InputControlTypeEnum.CheckBox
            tmpCommandItemHolder.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            tmpCommandItemHolder.SyntaxPosition = 28
            .Item(24) = tmpCommandItemHolder

            tmpCommandItemHolder = New MyCommandItem
            tmpCommandItemHolder.DisplayName = "Display Departments"
            tmpCommandItemHolder.Switch = "-dept"
            tmpCommandItemHolder.Index = 25
            tmpCommandItemHolder.InputControlType = InputControlTypeEnum.CheckBox
            tmpCommandItemHolder.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            tmpCommandItemHolder.SyntaxPosition = 29
            .Item(25) = tmpCommandItemHolder

            tmpCommandItemHolder = New MyCommandItem
            tmpCommandItemHolder.DisplayName = "Display Company"
            tmpCommandItemHolder.Switch = "-company"
            tmpCommandItemHolder.Index = 26
            tmpCommandItemHolder.InputControlType = InputControlTypeEnum.CheckBox
            tmpCommandItemHolder.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            tmpCommandItemHolder.SyntaxPosition = 30
            .Item(26) = tmpCommandItemHolder

            tmpCommandItemHolder = New MyCommandItem
            tmpCommandItemHolder.DisplayName = "Display Managers"
            tmpCommandItemHolder.Switch = "-mgr"
            tmpCommandItemHolder.Index = 27
            tmpCommandItemHolder.InputControlType = InputControlTypeEnum.CheckBox
            tmpCommandItemHolder.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            tmpCommandItemHolder.SyntaxPosition = 31
            .Item(27) = tmpCommandItemHolder

            tmpCommandItemHolder = New MyCommandItem
            tmpCommandItemHolder.DisplayName = "Display Home Directories"
            tmpCommandItemHolder.Switch = "-hmdir"
            tmpCommandItemHolder.Index = 28
            tmpCommandItemHolder.InputControlType = InputControlTypeEnum.CheckBox
            tmpCommandItemHolder.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            tmpCommandItemHolder.SyntaxPosition = 32
            .Item(28) = tmpCommandItemHolder

            tmpCommandItemHolder = New MyCommandItem
            tmpCommandItemHolder.DisplayName = "Display Home Drives"
            tmpCommandItemHolder.Switch = "-hmdrv"
            tmpCommandItemHolder.Index = 29
            tmpCommandItemHolder.InputControlType = InputControlTypeEnum.CheckBox
            tmpCommandItemHolder.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            tmpCommandItemHolder.SyntaxPosition = 33
            .Item(29) = tmpCommandItemHolder

            tmpCommandItemHolder = New MyCommandItem
            tmpCommandItemHolder.DisplayName = "Display Profiles"
            tmpCommandItemHolder.Switch = "-profile"
            tmpCommandItemHolder.Index = 30
            tmpCommandItemHolder.InputControlType = InputControlTypeEnum.CheckBox
            tmpCommandItemHolder.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            tmpCommandItemHolder.SyntaxPosition = 34
            .Item(30) = tmpCommandItemHolder

            tmpCommandItemHolder = New MyCommandItem
            tmpCommandItemHolder.DisplayName = "Display Logon Scripts"
            tmpCommandItemHolder.Switch = "-loscr"
            tmpCommandItemHolder.Index = 31
            tmpCommandItemHolder.InputControlType = InputControlTypeEnum.CheckBox
            tmpCommandItemHolder.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            tmpCommandItemHolder.SyntaxPosition = 35
            .Item(31) = tmpCommandItemHolder

            tmpCommandItemHolder = New MyCommandItem
            tmpCommandItemHolder.DisplayName = "Display Must Change Pwd"
            tmpCommandItemHolder.Switch = "-mustchpwd"
            tmpCommandItemHolder.Index = 32
            tmpCommandItemHolder.InputControlType = InputControlTypeEnum.CheckBox
            tmpCommandItemHolder.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            tmpCommandItemHolder.SyntaxPosition = 36
            .Item(32) = tmpCommandItemHolder

            tmpCommandItemHolder = New MyCommandItem
            tmpCommandItemHolder.DisplayName = "Display Can Change Pwd"
            tmpCommandItemHolder.Switch = "-canchpwd"
            tmpCommandItemHolder.Index = 33
            tmpCommandItemHolder.InputControlType = InputControlTypeEnum.CheckBox
            tmpCommandItemHolder.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            tmpCommandItemHolder.SyntaxPosition = 37
            .Item(33) = tmpCommandItemHolder

            tmpCommandItemHolder = New MyCommandItem
            tmpCommandItemHolder.DisplayName = "Display No Pwd Expiry"
            ' The label wording does not track the switch text, as "Display No Pwd Expiry" for
            ' "-pwdneverexpires" shows, so neither can be derived from the other.
            tmpCommandItemHolder.Switch = "-pwdneverexpires"
            tmpCommandItemHolder.Index = 34
            tmpCommandItemHolder.InputControlType = InputControlTypeEnum.CheckBox
            tmpCommandItemHolder.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            tmpCommandItemHolder.SyntaxPosition = 38
            .Item(34) = tmpCommandItemHolder

            tmpCommandItemHolder = New MyCommandItem
            tmpCommandItemHolder.DisplayName = "Display Disabled"
            tmpCommandItemHolder.Switch = "-disabled"
            tmpCommandItemHolder.Index = 35
            tmpCommandItemHolder.InputControlType = InputControlTypeEnum.CheckBox
            tmpCommandItemHolder.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            tmpCommandItemHolder.SyntaxPosition = 39
            .Item(35) = tmpCommandItemHolder

            tmpCommandItemHolder = New MyCommandItem
            tmpCommandItemHolder.DisplayName = "Display Account Expiry"
            tmpCommandItemHolder.Switch = "-acctexpires"
            tmpCommandItemHolder.Index = 36
            tmpCommandItemHolder.InputControlType = InputControlTypeEnum.CheckBox
            tmpCommandItemHolder.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            tmpCommandItemHolder.SyntaxPosition = 40
            .Item(36) = tmpCommandItemHolder

            tmpCommandItemHolder = New MyCommandItem
            tmpCommandItemHolder.DisplayName = "Display Reversible Pwds"
            tmpCommandItemHolder.Switch = "-reversiblepwd"
            tmpCommandItemHolder.Index = 37
            tmpCommandItemHolder.InputControlType = InputControlTypeEnum.CheckBox
            tmpCommandItemHolder.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            tmpCommandItemHolder.SyntaxPosition = 41
            ' Adding a flag after this one would give it slot 38 and position 42. Partition DN
            ' would then move to slot 39 and position 43, and so on up to Help at slot 50 and
            ' position 54. Count would have to become 51, the array bound New MyCommandItem(50),
            ' and every later Index and .Item store would rise by one.
            .Item(37) = tmpCommandItemHolder

            tmpCommandItemHolder = New MyCommandItem
            ' Partition DN takes typed input like slot 0, but unlike slot 0 it has a switch and
            ' AutoQuote. It is the only field in colour group 3.
            tmpCommandItemHolder.DisplayName = "Partition DN"
            ' Partition DN is the first item after slot 0 whose Switch takes a typed value rather
            ' than standing alone as a flag.
            tmpCommandItemHolder.Switch = "-part"
            tmpCommandItemHolder.Index = 38
            ' TextBox is used by six items: slots 0, 38 and 41 to 44. Of these, only slot 0 has no
            ' switch.
            tmpCommandItemHolder.InputControlType = InputControlTypeEnum.TextBox
            tmpCommandItemHolder.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            ' AutoQuote is set only on the typed-value fields that carry a switch (slots 38 and 41
            ' to 44). The flag items and slot 0 leave it unset.
            tmpCommandItemHolder.AutoQuote = True
            ' Position 42 puts -part after every display flag, which use positions 5 to 41, and
            ' before the two quota flags at 43 and 44.
            tmpCommandItemHolder.SyntaxPosition = 42
            .Item(38) = tmpCommandItemHolder

            tmpCommandItemHolder = New MyCommandItem
            ' The quota flags use colour group 6 even though they sit between groups 3 and 4, so
            ' the group numbers do not follow list order.
            tmpCommandItemHolder.DisplayName = "Display Quota Limits"
            tmpCommandItemHolder.Switch = "-qlimit"
            tmpCommandItemHolder.Index = 39
            tmpCommandItemHolder.InputControlType = InputControlTypeEnum.CheckBox
            tmpCommandItemHolder.PermanentBgColor = globalItemGroup_6_BackgroundColoR_
            tmpCommandItemHolder.SyntaxPosition = 43
            ' The quota flags end here at slot 40 and position 44. The connection fields of group
            ' 4 follow from slot 41.
            .Item(39) = tmpCommandItemHolder

            tmpCommandItemHolder = New MyCommandItem
            tmpCommandItemHolder.DisplayName = "Display Quota Used"
            tmpCommandItemHolder.Switch = "-qused"
            tmpCommandItemHolder.Index = 40
            tmpCommandItemHolder.InputControlType = InputControlTypeEnum.CheckBox
            tmpCommandItemHolder.PermanentBgColor = globalItemGroup_6_BackgroundColoR_
            tmpCommandItemHolder.SyntaxPosition = 44
            .Item(40) = tmpCommandItemHolder

            tmpCommandItemHolder = New MyCommandItem
            tmpCommandItemHolder.DisplayName = "Server"
            ' Each ExclusiveList entry is the other field's switch with a hyphen appended: "-d"
            ' becomes "-d-" on this item, and "-s" becomes "-s-" on Domain. No other item in this
            ' list sets ExclusiveList.
            tmpCommandItemHolder.Switch = "-s"
            tmpCommandItemHolder.Index = 41
            ' SharedValuesGroupIndex is set only on Server, Domain, Connect as User, Password and
            ' Quiet Mode, which take 68 to 72 in that order. Each value in this list is distinct.
            ' Continuous Mode and List Output set none.
            tmpCommandItemHolder.SharedValuesGroupIndex = 68
            tmpCommandItemHolder.InputControlType = InputControlTypeEnum.TextBox
            ' Server and Domain name each other in ExclusiveList: "-d-" here and "-s-" on Domain.
            ' Keep the pairing on both sides, and if either Switch is renamed, also edit the other
            ' item's list.
            tmpCommandItemHolder.ExclusiveList = "-d-"
            ' Colour group 4 covers slots 41 to 44, the four connection fields, and each of them
            ' is a TextBox with a switch and AutoQuote.
            tmpCommandItemHolder.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            tmpCommandItemHolder.AutoQuote = True
            tmpCommandItemHolder.SyntaxPosition = 45
            .Item(41) = tmpCommandItemHolder

            tmpCommandItemHolder = New MyCommandItem
            tmpCommandItemHolder.DisplayName = "Domain"
            tmpCommandItemHolder.Switch = "-d"
            tmpCommandItemHolder.Index = 42
            tmpCommandItemHolder.SharedValuesGroupIndex = 69
            tmpCommandItemHolder.InputControlType = InputControlTypeEnum.TextBox
            tmpCommandItemHolder.ExclusiveList = "-s-"
            tmpCommandItemHolder.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            tmpCommandItemHolder.AutoQuote = True
            tmpCommandItemHolder.SyntaxPosition = 46
            .Item(42) = tmpCommandItemHolder

            tmpCommandItemHolder = New MyCommandItem
            tmpCommandItemHolder.DisplayName = "Connect as User"
            tmpCommandItemHolder.Switch = "-u"
            tmpCommandItemHolder.Index = 43
            tmpCommandItemHolder.SharedValuesGroupIndex = 70
            ' This is the only field here that sets a BrowseDialogType.
            tmpCommandItemHolder.BrowseDialogType = BrowseDialogTypeStruct.Users
            tmpCommandItemHolder.InputControlType = InputControlTypeEnum.TextBox
            tmpCommandItemHolder.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            tmpCommandItemHolder.AutoQuote = True
            tmpCommandItemHolder.SyntaxPosition = 47
            .Item(43) = tmpCommandItemHolder

            tmpCommandItemHolder = New MyCommandItem
            tmpCommandItemHolder.DisplayName = "Password"
            tmpCommandItemHolder.Switch = "-p"
            tmpCommandItemHolder.Index = 44
            tmpCommandItemHolder.SharedValuesGroupIndex = 71
            tmpCommandItemHolder.InputControlType = InputControlTypeEnum.TextBox
            ' IsPassword is set only on this field.
            tmpCommandItemHolder.IsPassword = True
            tmpCommandItemHolder.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            tmpCommandItemHolder.AutoQuote = True
            tmpCommandItemHolder.SyntaxPosition = 48
            .Item(44) = tmpCommandItemHolder

            tmpCommandItemHolder = New MyCommandItem
            tmpCommandItemHolder.DisplayName = "Continuous Mode"
            tmpCommandItemHolder.Switch = "-c"
            tmpCommandItemHolder.Index = 45
            tmpCommandItemHolder.InputControlType = InputControlTypeEnum.CheckBox
            ' Colour group 5 runs from slot 45 to 48 and mixes three checkboxes with the combo
            ' field. Unlike group 4, none of its fields sets AutoQuote.
            tmpCommandItemHolder.PermanentBgColor = globalItemGroup_5_BackgroundColoR_
            tmpCommandItemHolder.SyntaxPosition = 49
            .Item(45) = tmpCommandItemHolder

            tmpCommandItemHolder = New MyCommandItem
            tmpCommandItemHolder.DisplayName = "Quiet Mode"
            tmpCommandItemHolder.Switch = "-q"
            tmpCommandItemHolder.Index = 46
            ' SharedValuesGroupIndex is not the slot plus a fixed amount. Slots 41 to 44 get 68 to
            ' 71, which is slot plus 27, but Quiet Mode at slot 46 gets 72, which is slot plus 26,
            ' because Continuous Mode at slot 45 takes none. Inserting a field among these means
            ' checking its slot and its group value separately. Quiet Mode is also the only
            ' checkbox that sets one.
            tmpCommandItemHolder.SharedValuesGroupIndex = 72
            tmpCommandItemHolder.InputControlType = InputControlTypeEnum.CheckBox
            tmpCommandItemHolder.PermanentBgColor = globalItemGroup_5_BackgroundColoR_
            tmpCommandItemHolder.SyntaxPosition = 50
            .Item(46) = tmpCommandItemHolder

            tmpCommandItemHolder = New MyCommandItem
            tmpCommandItemHolder.DisplayName = "List Output"
            ' List Output at slot 47 is the last CheckBox field. The two items after it are the
            ' combo field and Help.
            tmpCommandItemHolder.Switch = "-l"
            tmpCommandItemHolder.Index = 47
            tmpCommandItemHolder.InputControlType = InputControlTypeEnum.CheckBox
            tmpCommandItemHolder.PermanentBgColor = globalItemGroup_5_BackgroundColoR_
            tmpCommandItemHolder.SyntaxPosition = 51
            .Item(47) = tmpCommandItemHolder

            tmpCommandItemHolder = New MyCommandItem
            tmpCommandItemHolder.DisplayName = "Input/Output Format"
            ' This field has no switch of its own. The switches sit on its three combo entries
            ' instead (-uc, -uco and -uci).
            tmpCommandItemHolder.Switch = ""
            ' Index 48 with SyntaxPosition 52 keeps the plus-4 rule, even though this field has no
            ' switch of its own.
            tmpCommandItemHolder.Index = 48
            ' Only this field uses InputControlType 5, and only it fills ComboBoxItems and sets
            ' ForceTextValueColorToSwitchColor.
            tmpCommandItemHolder.InputControlType = InputControlTypeEnum.TextAndComboBox
            tmpCommandItemHolder.ForceTextValueColorToSwitchColor = True
            tmpCommandItemHolder.PermanentBgColor = globalItemGroup_5_BackgroundColoR_
            tmpCommandItemHolder.SyntaxPosition = 52
            ' Inside this inner With, a leading dot refers to ComboBoxItems. So .Item and .Count
            ' below belong to this one field's combo list and not to the outer collection, even
            ' though the names are the same.
            With tmpCommandItemHolder.ComboBoxItems
                ' ReDim .Item(2) gives three slots, 0 to 2, and Count must be set to 3 to match.
                ' Adding an entry means raising both numbers.
                ReDim .Item(2)
                .Count = 3
                ' Fields are written straight into the slots that ReDim just made. This works only
                ' if the element type is a value type, because with a class each slot would start
                ' as Nothing.
                .Item(0).DisplayName = "UC"
                ' None of the three entries is given an Index or SyntaxPosition here. Those are
                ' set only on the enclosing field, slot 48 at position 52.
                .Item(0).Switch = "-uc"
                .Item(1).DisplayName = "UCO"
                .Item(1).Switch = "-uco"
                ' The entries sit in the order UC, UCO, UCI at indices 0 to 2. A fourth would go
                ' at .Item(3) after raising the ReDim bound to 3 and Count to 4.
                .Item(2).DisplayName = "UCI"
                .Item(2).Switch = "-uci"
            End With
            ' This store comes after the inner End With, so .Item means the outer collection's
            ' array again, and slot 48 receives the field with its combo list already filled.
            .Item(48) = tmpCommandItemHolder


            ' Help stays last, at slot 49 with SyntaxPosition 53, and has its own colour. It sets
            ' no InputControlType, so that property keeps its default. It is the only item marked
            ' IsHelpItem and ExecuteOnDBLClick.
            tmpCommandItemHolder = New MyCommandItem
            tmpCommandItemHolder.DisplayName = "Help"
            ' Every other non-empty Switch in this list begins with a hyphen. Help alone uses the
            ' slash form "/?".
            tmpCommandItemHolder.Switch = "/?"
            tmpCommandItemHolder.Index = 49
            tmpCommandItemHolder.ExecuteOnDBLClick = True
            tmpCommandItemHolder.IsHelpItem = True
            tmpCommandItemHolder.PermanentBgColor = globalHelpItemBackgroundColoR_
            tmpCommandItemHolder.SyntaxPosition = 53
            ' This is the last of the fifty stores, so every slot from 0 to 49 now holds an item
            ' and the Count of 50 matches the array.
            .Item(49) = tmpCommandItemHolder

        End With


        ' The result is always Nothing, whatever was built above. The list lives only in the tree
        ' at the path used by the With block, so a caller that needs it must read it from
        ' ADCommandsVirtualListviewTrEE_ rather than from the return value.
        Return Nothing
    End Function

End Module
