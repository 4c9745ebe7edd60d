''' <summary>
''' Fills two fixed leaves of the shared ADCommandsVirtualListviewTrEE_ tree with option
''' definitions: the node at Item(parentIndeX_), then its sub-item 4, then sub-item 9 for the star
''' command or sub-item 6 for the User command. Each function first sets the leaf collection's count
''' and flags, then allocates its item array. It then builds one MyCommandItem per command-line
''' option and stores each in the slot equal to its Index. Both functions write straight into the
''' global tree, so the node at parentIndeX_ and the sub-collections at 4 and at 4→9 or 4→6 must
''' already exist before either is called. The two option lists end with the same connection, output
''' and help items, using identical switches, colour groups and SharedValuesGroupIndex values.
''' </summary>
Module DSQUERY_star_Declarations
    ''' <summary>
    ''' Rebuilds the DSQUERY * leaf from scratch, so calling it again replaces all 16 items rather
    ''' than appending. parentIndeX_ must be a valid index into ADCommandsVirtualListviewTrEE_ whose
    ''' sub-item 4 already holds a sub-item 9.
    ''' </summary>
    Function InitializeDSQUERYstar(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        ' Count is kept in step with the array allocated below: 16 here matches New
        ' MyCommandItem(15), because a VB upper bound of 15 yields slots 0 through 15. Adding or
        ' removing an option means changing both numbers together.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(9).SubCommandsCollection.Count = 16

        ' These three flags are set to the same values on the User leaf below, so the two leaves
        ' differ only in their name and their items.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(9).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(9).SubCommandsCollection.IsEndOfBranch = True
        ' -1 lies outside the slot range 0 to 15, so a freshly built leaf starts with none of its
        ' items selected.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(9).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(9).SubCommandsCollection.ParentName = "DSQUERY *"
        ' Allocating a new array discards any items from an earlier call, so every slot from 0 to
        ' 15 must be assigned below; a slot that is skipped keeps its default value.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(9).SubCommandsCollection.Item = New MyCommandItem(15) {}

        ' Start Node sets no Switch of its own; its only switch strings are the two combo entries,
        ' domainroot and forestroot. The entry array is allocated with upper bound 1, giving two
        ' entries to match Count = 2.
        Dim bxd As New MyCommandItem
        bxd.DisplayName = "Start Node"
        bxd.Index = 0
        bxd.InputControlType = InputControlTypeEnum.ComboBox
        bxd.ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
        bxd.ComboBoxItems.Count = 2
        bxd.ComboBoxItems.Item(0).DisplayName = "Domain root"
        bxd.ComboBoxItems.Item(0).Switch = "domainroot"
        bxd.ComboBoxItems.Item(1).DisplayName = "Forest root"
        bxd.ComboBoxItems.Item(1).Switch = "forestroot"
        bxd.AutoQuote = True
        bxd.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' Throughout this function SyntaxPosition is always Index + 3, running from 3 here to 18
        ' on Help. When inserting an option, keep that offset and shift the Index, slot and
        ' SyntaxPosition of every later item together.
        bxd.SyntaxPosition = 3
        ' Each item is stored in the slot whose number equals its Index, from 0 up to 15.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(9).SubCommandsCollection.Item(0) = bxd

        Dim bxx As New MyCommandItem
        bxx.DisplayName = "Search Scope"
        bxx.Switch = "-scope"
        bxx.Index = 1
        bxx.InputControlType = InputControlTypeEnum.ComboBox
        bxx.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        bxx.AutoQuote = True
        bxx.SyntaxPosition = 4
        ' Upper bound 2 gives the three scope entries, matching Count = 3; like the Start Node
        ' entries, these switch strings carry no leading dash.
        bxx.ComboBoxItems.Item = New MyComboBoxItemStruct(2) {}
        bxx.ComboBoxItems.Count = 3
        bxx.ComboBoxItems.Item(0).DisplayName = "Subtree"
        bxx.ComboBoxItems.Item(0).Switch = "subtree"
        bxx.ComboBoxItems.Item(1).DisplayName = "One Level"
        bxx.ComboBoxItems.Item(1).Switch = "onelevel"
        bxx.ComboBoxItems.Item(2).DisplayName = "Base"
        bxx.ComboBoxItems.Item(2).Switch = "base"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1) = bxx

        ' The filter is free text, and it sets AutoQuote like the other TextBox items and the
        ' first two combo boxes.
        Dim bxy As New MyCommandItem
        bxy.DisplayName = "LDAP Filter"
        bxy.Switch = "-filter"
        bxy.Index = 2
        bxy.InputControlType = InputControlTypeEnum.TextBox
        bxy.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        bxy.AutoQuote = True
        bxy.SyntaxPosition = 5
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(9).SubCommandsCollection.Item(2) = bxy

        ' The attribute list is a single free-text value; nothing in this declaration splits or
        ' checks it.
        Dim bxa As New MyCommandItem
        bxa.DisplayName = "LDAP Attribute List"
        bxa.Switch = "-attr"
        bxa.Index = 3
        bxa.InputControlType = InputControlTypeEnum.TextBox
        bxa.AutoQuote = True
        bxa.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        bxa.SyntaxPosition = 6
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(9).SubCommandsCollection.Item(3) = bxa

        ' CheckBox items such as this one carry a switch but never set AutoQuote, which holds for
        ' every CheckBox item in both leaves.
        Dim bxb As New MyCommandItem
        bxb.DisplayName = "Display Attribues Only"
        bxb.Switch = "-attrsonly"
        bxb.Index = 4
        bxb.InputControlType = InputControlTypeEnum.CheckBox
        bxb.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        bxb.SyntaxPosition = 7
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(9).SubCommandsCollection.Item(4) = bxb

        Dim bxc As New MyCommandItem
        bxc.DisplayName = "List Output"
        bxc.Switch = "-l"
        bxc.Index = 5
        bxc.InputControlType = InputControlTypeEnum.CheckBox
        bxc.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        bxc.SyntaxPosition = 8
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(9).SubCommandsCollection.Item(5) = bxc

        ' Server and Domain each name the other in ExclusiveList by wrapping the other's switch in
        ' dashes: "-d-" here, "-s-" on Domain. From here to Password the items use the group 2
        ' colour. SharedValuesGroupIndex runs 68, 69, 70, 71 over Server, Domain, Connect as User
        ' and Password, and 72 on Quiet Mode. The User leaf reuses exactly these numbers for the
        ' same switches even though their Index differs.
        Dim bxe As New MyCommandItem
        bxe.DisplayName = "Server"
        bxe.Switch = "-s"
        bxe.Index = 6
        bxe.SharedValuesGroupIndex = 68
        bxe.InputControlType = InputControlTypeEnum.TextBox
        bxe.ExclusiveList = "-d-"
        bxe.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        bxe.AutoQuote = True
        bxe.SyntaxPosition = 9
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(9).SubCommandsCollection.Item(6) = bxe

        Dim bxf As New MyCommandItem
        bxf.DisplayName = "Domain"
        bxf.Switch = "-d"
        bxf.Index = 7
        bxf.SharedValuesGroupIndex = 69
        bxf.InputControlType = InputControlTypeEnum.TextBox
        bxf.ExclusiveList = "-s-"
        bxf.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        bxf.AutoQuote = True
        bxf.SyntaxPosition = 10
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(9).SubCommandsCollection.Item(7) = bxf

        ' This is the only item in the leaf with a BrowseDialogType, here set to Users; the User
        ' leaf sets it on its Connect as User item as well.
        Dim bxg As New MyCommandItem
        bxg.DisplayName = "Connect as User"
        bxg.Switch = "-u"
        bxg.Index = 8
        bxg.SharedValuesGroupIndex = 70
        bxg.BrowseDialogType = BrowseDialogTypeStruct.Users
        bxg.InputControlType = InputControlTypeEnum.TextBox
        bxg.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        bxg.AutoQuote = True
        bxg.SyntaxPosition = 11
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(9).SubCommandsCollection.Item(8) = bxg

        ' IsPassword is set on this item alone in each leaf, and it still takes part in the shared
        ' value group like the other connection items.
        Dim bxh As New MyCommandItem
        bxh.DisplayName = "Password"
        bxh.Switch = "-p"
        bxh.Index = 9
        bxh.SharedValuesGroupIndex = 71
        bxh.InputControlType = InputControlTypeEnum.TextBox
        bxh.IsPassword = True
        bxh.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        bxh.AutoQuote = True
        bxh.SyntaxPosition = 12
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(9).SubCommandsCollection.Item(9) = bxh

        ' Quiet Mode starts the group 3 colour and is the only item in that group with a
        ' SharedValuesGroupIndex; Recursion and Global Catalog have none.
        Dim bxi As New MyCommandItem
        bxi.DisplayName = "Quiet Mode"
        bxi.Switch = "-q"
        bxi.Index = 10
        bxi.SharedValuesGroupIndex = 72
        bxi.InputControlType = InputControlTypeEnum.CheckBox
        bxi.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        bxi.SyntaxPosition = 13
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(9).SubCommandsCollection.Item(10) = bxi

        Dim bxj As New MyCommandItem
        bxj.DisplayName = "Use Recursion/Referrals"
        bxj.Switch = "-r"
        bxj.Index = 11
        bxj.InputControlType = InputControlTypeEnum.CheckBox
        bxj.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        bxj.SyntaxPosition = 14
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(9).SubCommandsCollection.Item(11) = bxj

        Dim bxk As New MyCommandItem
        bxk.DisplayName = "Use Global Catalog"
        bxk.Switch = "-gc"
        bxk.Index = 12
        bxk.InputControlType = InputControlTypeEnum.CheckBox
        bxk.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        bxk.SyntaxPosition = 15
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(9).SubCommandsCollection.Item(12) = bxk

        ' Result Limit is the only item using the group 4 colour. It is a plain TextBox, so
        ' nothing here restricts the value to a number.
        Dim bxl As New MyCommandItem
        bxl.DisplayName = "Result Limit"
        bxl.Switch = "-limit"
        bxl.Index = 13
        bxl.InputControlType = InputControlTypeEnum.TextBox
        bxl.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        bxl.AutoQuote = True
        bxl.SyntaxPosition = 16
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(9).SubCommandsCollection.Item(13) = bxl

        ' Switch is set to an empty string rather than left unset. The item's only switch strings
        ' are its three combo entries, which, unlike the Start Node and Search Scope entries,
        ' include their own leading dash. ForceTextValueColorToSwitchColor is set on this item
        ' alone in each leaf, and it is the only combo box that leaves AutoQuote unset.
        Dim bxm As New MyCommandItem
        bxm.DisplayName = "Input/Output Format"
        bxm.Switch = ""
        bxm.Index = 14
        bxm.InputControlType = InputControlTypeEnum.ComboBox
        bxm.ForceTextValueColorToSwitchColor = True
        bxm.PermanentBgColor = globalItemGroup_5_BackgroundColoR_
        bxm.SyntaxPosition = 17
        ' Upper bound 2 gives the three entries -uc, -uco and -uci, matching Count = 3.
        bxm.ComboBoxItems.Item = New MyComboBoxItemStruct(2) {}
        bxm.ComboBoxItems.Count = 3
        bxm.ComboBoxItems.Item(0).DisplayName = "UC"
        bxm.ComboBoxItems.Item(0).Switch = "-uc"
        bxm.ComboBoxItems.Item(1).DisplayName = "UCO"
        bxm.ComboBoxItems.Item(1).Switch = "-uco"
        bxm.ComboBoxItems.Item(2).DisplayName = "UCI"
        bxm.ComboBoxItems.Item(2).Switch = "-uci"


        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(9).SubCommandsCollection.Item(14) = bxm

        ' Help fills the last slot, 15, with SyntaxPosition 18. It sets no InputControlType and no
        ' AutoQuote, and it is the only item marked IsHelpItem and ExecuteOnDBLClick, with its own
        ' help colour.
        Dim bxn As New MyCommandItem
        bxn.DisplayName = "Help"
        bxn.Switch = "/?"
        bxn.Index = 15
        bxn.ExecuteOnDBLClick = True
        bxn.IsHelpItem = True
        bxn.PermanentBgColor = globalHelpItemBackgroundColoR_
        bxn.SyntaxPosition = 18
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(9).SubCommandsCollection.Item(15) = bxn

    End Function

End Module

''' <summary>
''' Same layout as the star module but for sub-item 6, with seven user-specific filter items
''' inserted after Search Scope, which pushes the shared tail from Server onward five slots further
''' along.
''' </summary>
Module DSQUERY_User_Declarations
    ''' <summary>
    ''' Rebuilds the DSQUERY User leaf on every call. parentIndeX_ must be a valid index whose
    ''' sub-item 4 already holds a sub-item 6, the same parent node the star leaf uses.
    ''' </summary>
    Function InitializeDSQUERYUser(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        ' Must agree with the upper-bound-20 array allocated below, which has slots 0 to 20; raise
        ' both when adding an option.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(6).SubCommandsCollection.Count = 21

        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(6).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(6).SubCommandsCollection.IsEndOfBranch = True
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(6).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(6).SubCommandsCollection.ParentName = "DSQUERY User"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(6).SubCommandsCollection.Item = New MyCommandItem(20) {} '21 item(s)
        ' Start Node is identical to the star leaf's first item: no Switch of its own, two combo
        ' entries with upper bound 1, slot 0, SyntaxPosition 3.
        Dim bxc As New MyCommandItem
        bxc.DisplayName = "Start Node"
        bxc.Index = 0
        bxc.InputControlType = InputControlTypeEnum.ComboBox
        bxc.ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
        bxc.ComboBoxItems.Count = 2
        bxc.ComboBoxItems.Item(0).DisplayName = "Domain root"
        bxc.ComboBoxItems.Item(0).Switch = "domainroot"
        bxc.ComboBoxItems.Item(1).DisplayName = "Forest root"
        bxc.ComboBoxItems.Item(1).Switch = "forestroot"
        bxc.AutoQuote = True
        bxc.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' Here too SyntaxPosition is always Index + 3, from 3 on Start Node to 23 on Help in slot
        ' 20.
        bxc.SyntaxPosition = 3
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0) = bxc


        ' Upper bound 3 gives four entries to match Count = 4. The entry switches dn, rdn, upn and
        ' samid carry no dash, like the scope entries.
        Dim bxf As New MyCommandItem
        bxf.DisplayName = "Output Format"
        bxf.Switch = "-o"
        bxf.Index = 1
        bxf.InputControlType = InputControlTypeEnum.ComboBox
        bxf.AutoQuote = True
        bxf.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        bxf.SyntaxPosition = 4
        bxf.ComboBoxItems.Item = New MyComboBoxItemStruct(3) {}
        bxf.ComboBoxItems.Count = 4
        bxf.ComboBoxItems.Item(0).DisplayName = "Distinguished Name"
        bxf.ComboBoxItems.Item(0).Switch = "dn"
        bxf.ComboBoxItems.Item(1).DisplayName = "Relative Distinguished Name"
        bxf.ComboBoxItems.Item(1).Switch = "rdn"
        bxf.ComboBoxItems.Item(2).DisplayName = "User Principal Name"
        bxf.ComboBoxItems.Item(2).Switch = "upn"
        bxf.ComboBoxItems.Item(3).DisplayName = "SAM Account Name"
        bxf.ComboBoxItems.Item(3).Switch = "samid"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1) = bxf

        Dim bxo As New MyCommandItem
        bxo.DisplayName = "Search Scope"
        bxo.Switch = "-scope"
        bxo.Index = 2
        bxo.InputControlType = InputControlTypeEnum.ComboBox
        bxo.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        bxo.AutoQuote = True
        bxo.SyntaxPosition = 5
        bxo.ComboBoxItems.Item = New MyComboBoxItemStruct(2) {}
        bxo.ComboBoxItems.Count = 3
        bxo.ComboBoxItems.Item(0).DisplayName = "Subtree"
        bxo.ComboBoxItems.Item(0).Switch = "subtree"
        bxo.ComboBoxItems.Item(1).DisplayName = "One Level"
        bxo.ComboBoxItems.Item(1).Switch = "onelevel"
        bxo.ComboBoxItems.Item(2).DisplayName = "Base"
        bxo.ComboBoxItems.Item(2).Switch = "base"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2) = bxo


        ' Name through Stale Password are seven free-text filter items in slots 3 to 9. All of
        ' them set AutoQuote and use the group 1 colour.
        Dim bxj As New MyCommandItem
        bxj.DisplayName = "Name"
        bxj.Switch = "-name"
        bxj.Index = 3
        bxj.InputControlType = InputControlTypeEnum.TextBox
        bxj.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        bxj.AutoQuote = True
        bxj.SyntaxPosition = 6
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(6).SubCommandsCollection.Item(3) = bxj

        Dim bxk As New MyCommandItem
        bxk.DisplayName = "Phonetic Name"
        bxk.Switch = "-namep"
        bxk.Index = 4
        bxk.InputControlType = InputControlTypeEnum.TextBox
        bxk.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        bxk.AutoQuote = True
        bxk.SyntaxPosition = 7
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(6).SubCommandsCollection.Item(4) = bxk


        Dim bxl As New MyCommandItem
        bxl.DisplayName = "Description"
        bxl.Switch = "-desc"
        bxl.Index = 5
        bxl.InputControlType = InputControlTypeEnum.TextBox
        bxl.AutoQuote = True
        bxl.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        bxl.SyntaxPosition = 8
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5) = bxl

        Dim bxg As New MyCommandItem
        bxg.DisplayName = "User Principal Name"
        bxg.Switch = "-upn"
        bxg.Index = 6
        bxg.InputControlType = InputControlTypeEnum.TextBox
        bxg.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        bxg.AutoQuote = True
        bxg.SyntaxPosition = 9
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(6).SubCommandsCollection.Item(6) = bxg

        Dim bxh As New MyCommandItem
        bxh.DisplayName = "SAM Name"
        bxh.Switch = "-samid"
        bxh.Index = 7
        bxh.InputControlType = InputControlTypeEnum.TextBox
        bxh.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        bxh.AutoQuote = True
        bxh.SyntaxPosition = 10
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(6).SubCommandsCollection.Item(7) = bxh

        ' The number of weeks is entered as free text; nothing in this declaration checks that it
        ' is numeric or positive.
        Dim bxi As New MyCommandItem
        bxi.DisplayName = "Inactive (Number of Weeks)"
        bxi.Switch = "-inactive"
        bxi.Index = 8
        bxi.InputControlType = InputControlTypeEnum.TextBox
        bxi.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        bxi.AutoQuote = True
        bxi.SyntaxPosition = 11
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(6).SubCommandsCollection.Item(8) = bxi

        ' As with Inactive, the number of days is an unchecked TextBox value that is quoted like
        ' the other text items.
        Dim bxm As New MyCommandItem
        bxm.DisplayName = "Stale Password (Number of Days)"
        bxm.Switch = "-stalepwd"
        bxm.Index = 9
        bxm.InputControlType = InputControlTypeEnum.TextBox
        bxm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        bxm.AutoQuote = True
        bxm.SyntaxPosition = 12
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9) = bxm

        ' Disabled is the only CheckBox in the group 1 colour. Like all CheckBox items, it has no
        ' AutoQuote.
        Dim bxn As New MyCommandItem
        bxn.DisplayName = "Disabled"
        bxn.Switch = "-disabled"
        bxn.Index = 10
        bxn.InputControlType = InputControlTypeEnum.CheckBox
        bxn.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        bxn.SyntaxPosition = 13
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10) = bxn

        ' Server sits at Index 11 here, against 6 on the star leaf, yet it keeps
        ' SharedValuesGroupIndex 68 and the same "-d-" exclusion. This shows that the group
        ' numbers follow the switch, not the slot.
        Dim bxo1 As New MyCommandItem
        bxo1.DisplayName = "Server"
        bxo1.Switch = "-s"
        bxo1.Index = 11
        bxo1.SharedValuesGroupIndex = 68
        bxo1.InputControlType = InputControlTypeEnum.TextBox
        bxo1.ExclusiveList = "-d-"
        bxo1.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        bxo1.AutoQuote = True
        bxo1.SyntaxPosition = 14
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(6).SubCommandsCollection.Item(11) = bxo1


        ' Domain mirrors Server with "-s-" in ExclusiveList and group index 69, matching the star
        ' leaf's Domain item.
        Dim bxf1 As New MyCommandItem
        bxf1.DisplayName = "Domain"
        bxf1.Switch = "-d"
        bxf1.Index = 12
        bxf1.SharedValuesGroupIndex = 69
        bxf1.InputControlType = InputControlTypeEnum.TextBox
        bxf1.ExclusiveList = "-s-"
        bxf1.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        bxf1.AutoQuote = True
        bxf1.SyntaxPosition = 15
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(6).SubCommandsCollection.Item(12) = bxf1

        ' Connect as User is the only item in this leaf with a BrowseDialogType, and it keeps
        ' group index 70 as on the star leaf.
        Dim bxg1 As New MyCommandItem
        bxg1.DisplayName = "Connect as User"
        bxg1.Switch = "-u"
        bxg1.Index = 13
        bxg1.SharedValuesGroupIndex = 70
        bxg1.BrowseDialogType = BrowseDialogTypeStruct.Users
        bxg1.InputControlType = InputControlTypeEnum.TextBox
        bxg1.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        bxg1.AutoQuote = True
        bxg1.SyntaxPosition = 16
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(6).SubCommandsCollection.Item(13) = bxg1

        ' Password is the only IsPassword item in this leaf; it keeps group index 71.
        Dim bxh1 As New MyCommandItem
        bxh1.DisplayName = "Password"
        bxh1.Switch = "-p"
        bxh1.Index = 14
        bxh1.SharedValuesGroupIndex = 71
        bxh1.InputControlType = InputControlTypeEnum.TextBox
        bxh1.IsPassword = True
        bxh1.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        bxh1.AutoQuote = True
        bxh1.SyntaxPosition = 17
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(6).SubCommandsCollection.Item(14) = bxh1

        ' Quiet Mode opens the group 3 colour with group index 72. The two CheckBox items after it
        ' have no shared group.
        Dim bxi1 As New MyCommandItem
        bxi1.DisplayName = "Quiet Mode"
        bxi1.Switch = "-q"
        bxi1.Index = 15
        bxi1.SharedValuesGroupIndex = 72
        bxi1.InputControlType = InputControlTypeEnum.CheckBox
        bxi1.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        bxi1.SyntaxPosition = 18
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(6).SubCommandsCollection.Item(15) = bxi1

        Dim bxj1 As New MyCommandItem
        bxj1.DisplayName = "Use Recursion/Referrals"
        bxj1.Switch = "-r"
        bxj1.Index = 16
        bxj1.InputControlType = InputControlTypeEnum.CheckBox
        bxj1.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        bxj1.SyntaxPosition = 19
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(6).SubCommandsCollection.Item(16) = bxj1

        ' Global Catalog closes the group 3 colour block at slot 17, SyntaxPosition 20.
        Dim bxo11 As New MyCommandItem
        bxo11.DisplayName = "Use Global Catalog"
        bxo11.Switch = "-gc"
        bxo11.Index = 17
        bxo11.InputControlType = InputControlTypeEnum.CheckBox
        bxo11.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        bxo11.SyntaxPosition = 20
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(6).SubCommandsCollection.Item(17) = bxo11

        ' Result Limit alone uses the group 4 colour, as on the star leaf. Its value is unchecked
        ' free text.
        Dim bxoi As New MyCommandItem
        bxoi.DisplayName = "Result Limit"
        bxoi.Switch = "-limit"
        bxoi.Index = 18
        bxoi.InputControlType = InputControlTypeEnum.TextBox
        bxoi.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        bxoi.AutoQuote = True
        bxoi.SyntaxPosition = 21
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(6).SubCommandsCollection.Item(18) = bxoi

        ' Input/Output Format repeats the star leaf's format item exactly: empty Switch, three
        ' dash-prefixed combo entries from an upper-bound-2 array, and
        ' ForceTextValueColorToSwitchColor set.
        Dim bxn1 As New MyCommandItem
        bxn1.DisplayName = "Input/Output Format"
        bxn1.Switch = ""
        bxn1.Index = 19
        bxn1.InputControlType = InputControlTypeEnum.ComboBox
        bxn1.ForceTextValueColorToSwitchColor = True
        bxn1.PermanentBgColor = globalItemGroup_5_BackgroundColoR_
        bxn1.SyntaxPosition = 22
        bxn1.ComboBoxItems.Item = New MyComboBoxItemStruct(2) {}
        bxn1.ComboBoxItems.Count = 3
        bxn1.ComboBoxItems.Item(0).DisplayName = "UC"
        bxn1.ComboBoxItems.Item(0).Switch = "-uc"
        bxn1.ComboBoxItems.Item(1).DisplayName = "UCO"
        bxn1.ComboBoxItems.Item(1).Switch = "-uco"
        bxn1.ComboBoxItems.Item(2).DisplayName = "UCI"
        bxn1.ComboBoxItems.Item(2).Switch = "-uci"


        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(6).SubCommandsCollection.Item(19) = bxn1


        ' Help takes the final slot, 20, with SyntaxPosition 23. It sets no InputControlType and
        ' no AutoQuote, and it carries the IsHelpItem and ExecuteOnDBLClick flags as on the star
        ' leaf.
        Dim bxn11 As New MyCommandItem
        bxn11.DisplayName = "Help"
        bxn11.Switch = "/?"
        bxn11.Index = 20
        bxn11.ExecuteOnDBLClick = True
        bxn11.IsHelpItem = True
        bxn11.PermanentBgColor = globalHelpItemBackgroundColoR_
        bxn11.SyntaxPosition = 23
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(6).SubCommandsCollection.Item(20) = bxn11

    End Function

End Module
