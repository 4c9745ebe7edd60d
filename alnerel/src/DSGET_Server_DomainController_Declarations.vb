''' <summary>
''' Fills one fixed node of the global command tree with the fifteen entries for the DSGET Server
''' command: the node reached from ADCommandsVirtualListviewTrEE_ through parentIndeX_, then
''' sub-item 1, sub-item 4 and sub-item 0. The function first sets the node's Count and flags, then
''' allocates a fifteen-slot item array, and only then fills slots 0 to 14 in ascending order. Each
''' entry is built on a fresh local MyCommandItem and copied into its slot field by field, so this
''' function does not set any field that a copy block leaves out. Every level of that path must
''' already exist before the call, because each statement indexes straight through it.
''' </summary>
Module DSGET_Server_DomainController_Declarations


    ''' <summary>
    ''' This function initializes ONLY the CONTENT of the collection. All other fields are filled with default values upon assignement to ADCommandsVirtual_(parentIndeX_).SubCommandsCollection.
    ''' </summary>
    Public Function InitializeDSGETServerDomainController(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        ' Count is set to 15 to match the array allocated below. New MyCommandItem(14) {} has
        ' upper bound 14, which gives slots 0 to 14, fifteen in all. Adding or removing an entry
        ' means changing both numbers and adding or removing a whole local-plus-copy block.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Count = 15

        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        ' IsEndOfBranch is set True, and none of the fifteen entries filled below gets a
        ' SubCommandsCollection of its own in this function.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.IsEndOfBranch = True
        ' -1 is below the lowest slot index 0, so it cannot name any of the fifteen entries and
        ' the node starts with none of them chosen.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        ' The topobjowner initializer gives its sibling node, slot 1 of the same parent
        ' collection, this same ParentName.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.ParentName = "DSGET Server"


        ' The array must exist before the copy blocks below, because they index Item(0) to
        ' Item(14) directly. Assigning a new array here replaces whatever array the node held
        ' before, so a repeat call does not build on entries from an earlier call.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item = New MyCommandItem(14) {}


        '/////////////   ITEM GROUP #1


        Dim MyCommandItem_0 As MyCommandItem


        ' Item 0 is the only entry in this node with IsRequired set and the only one whose Switch
        ' is never assigned on the local.
        MyCommandItem_0 = New MyCommandItem
        With MyCommandItem_0
            .DisplayName = "Server DN(s)"
            .Index = 0
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .AutoQuote = True
            ' SyntaxPosition equals Index + 4 for every entry in this node: 4 here for Index 0, 9
            ' for the last checkbox at Index 5, and 18 for Help at Index 14. Inserting an entry
            ' means renumbering Index and SyntaxPosition on every later entry, and the slot number
            ' in its With line as well.
            .SyntaxPosition = 4
            .IsRequired = True
        End With
        ' Switch, PermanentFgColor, IsDisabled and AlwaysQuote are never set on the local, so
        ' they arrive here with the values New MyCommandItem gives them.
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0)
            .DisplayName = MyCommandItem_0.DisplayName
            .Switch = MyCommandItem_0.Switch

            .Index = MyCommandItem_0.Index
            .InputControlType = MyCommandItem_0.InputControlType

            .PermanentBgColor = MyCommandItem_0.PermanentBgColor
            .PermanentBgColor = MyCommandItem_0.PermanentBgColor
            .PermanentFgColor = MyCommandItem_0.PermanentFgColor
            .IsDisabled = MyCommandItem_0.IsDisabled

            .AutoQuote = MyCommandItem_0.AutoQuote
            .SyntaxPosition = MyCommandItem_0.SyntaxPosition

            ' IsRequired is copied only in this block, so it is the only slot in the node where
            ' this function sets IsRequired.
            .IsRequired = MyCommandItem_0.IsRequired
            .AlwaysQuote = MyCommandItem_0.AlwaysQuote

        End With

        '/////////////   ITEM GROUP #3
        Dim MyCommandItem_1 As MyCommandItem
        Dim MyCommandItem_2 As MyCommandItem
        Dim MyCommandItem_3 As MyCommandItem
        Dim MyCommandItem_4 As MyCommandItem
        Dim MyCommandItem_5 As MyCommandItem


        '''''' DISPLAY DNS
        MyCommandItem_1 = New MyCommandItem
        ' Items 1 to 5 are checkboxes in colour group 3. Their copy blocks leave out AutoQuote and
        ' AlwaysQuote, so the slots keep their own values for those.
        With MyCommandItem_1
            .DisplayName = "Display DNs"
            ' The five checkboxes take switches -dn, -desc, -dnsname, -site and -isgc at slots 1
            ' to 5, and each one's Index matches the slot its copy block writes to.
            .Switch = "-dn"
            .Index = 1
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = 5
        End With
        ' This copy block, like those of items 2 to 5, copies no SharedValuesGroupIndex,
        ' ExclusiveList or BrowseDialogType, and none of these checkbox locals sets them.
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1)
            .DisplayName = MyCommandItem_1.DisplayName
            .Switch = MyCommandItem_1.Switch

            .Index = MyCommandItem_1.Index
            .InputControlType = MyCommandItem_1.InputControlType

            .PermanentBgColor = MyCommandItem_1.PermanentBgColor
            .PermanentBgColor = MyCommandItem_1.PermanentBgColor
            .PermanentFgColor = MyCommandItem_1.PermanentFgColor
            .IsDisabled = MyCommandItem_1.IsDisabled

            .SyntaxPosition = MyCommandItem_1.SyntaxPosition

        End With


        '''''' DISPLAY DESCRIPTION
        MyCommandItem_2 = New MyCommandItem
        With MyCommandItem_2
            .DisplayName = "Display Descriptions"
            .Switch = "-desc"
            .Index = 2
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_

            .SyntaxPosition = 6
        End With
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2)
            .DisplayName = MyCommandItem_2.DisplayName
            .Switch = MyCommandItem_2.Switch

            .Index = MyCommandItem_2.Index
            .InputControlType = MyCommandItem_2.InputControlType

            .PermanentBgColor = MyCommandItem_2.PermanentBgColor
            .PermanentBgColor = MyCommandItem_2.PermanentBgColor
            .PermanentFgColor = MyCommandItem_2.PermanentFgColor
            .IsDisabled = MyCommandItem_2.IsDisabled

            .SyntaxPosition = MyCommandItem_2.SyntaxPosition

        End With


        '''''' DISPLAY DNSNAME
        MyCommandItem_3 = New MyCommandItem
        With MyCommandItem_3
            .DisplayName = "Display DNS Names"
            .Switch = "-dnsname"
            .Index = 3
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_

            .SyntaxPosition = 7
        End With
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3)
            .DisplayName = MyCommandItem_3.DisplayName
            .Switch = MyCommandItem_3.Switch

            .Index = MyCommandItem_3.Index
            .InputControlType = MyCommandItem_3.InputControlType

            .PermanentBgColor = MyCommandItem_3.PermanentBgColor
            .PermanentBgColor = MyCommandItem_3.PermanentBgColor
            .PermanentFgColor = MyCommandItem_3.PermanentFgColor
            .IsDisabled = MyCommandItem_3.IsDisabled

            .SyntaxPosition = MyCommandItem_3.SyntaxPosition
        End With


        '''''' DISPLAY SITE NAMES
        MyCommandItem_4 = New MyCommandItem
        With MyCommandItem_4
            .DisplayName = "Display Site Names"
            .Switch = "-site"
            .Index = 4
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_

            .SyntaxPosition = 8
        End With
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4)
            .DisplayName = MyCommandItem_4.DisplayName
            .Switch = MyCommandItem_4.Switch

            .Index = MyCommandItem_4.Index
            .InputControlType = MyCommandItem_4.InputControlType

            .PermanentBgColor = MyCommandItem_4.PermanentBgColor
            .PermanentBgColor = MyCommandItem_4.PermanentBgColor
            .PermanentFgColor = MyCommandItem_4.PermanentFgColor
            .IsDisabled = MyCommandItem_4.IsDisabled

            .SyntaxPosition = MyCommandItem_4.SyntaxPosition

        End With


        '''''' DISPLAY GLOBAL CATALOG
        MyCommandItem_5 = New MyCommandItem
        With MyCommandItem_5
            .DisplayName = "Display Global Catalog"
            .Switch = "-isgc"
            .Index = 5
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_

            .SyntaxPosition = 9
        End With
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5)
            .DisplayName = MyCommandItem_5.DisplayName
            .Switch = MyCommandItem_5.Switch

            .Index = MyCommandItem_5.Index
            .InputControlType = MyCommandItem_5.InputControlType

            .PermanentBgColor = MyCommandItem_5.PermanentBgColor
            .PermanentBgColor = MyCommandItem_5.PermanentBgColor
            .PermanentFgColor = MyCommandItem_5.PermanentFgColor
            .IsDisabled = MyCommandItem_5.IsDisabled

            .SyntaxPosition = MyCommandItem_5.SyntaxPosition

        End With
        '///////////////////////////////////////

        '//////////// ITEM GROUP #4
        '''''' SERVER
        Dim MyCommandItem_6 As MyCommandItem
        ' Items 6 to 9 (Server, Domain, Connect as User, Password) are text boxes in colour group
        ' 4 with AutoQuote set, and their copy blocks copy both AutoQuote and AlwaysQuote.
        MyCommandItem_6 = New MyCommandItem
        With MyCommandItem_6
            .DisplayName = "Server"
            .Switch = "-s"
            .Index = 6
            ' The SharedValuesGroupIndex values 68 to 72 on Server, Domain, Connect as User,
            ' Password and Quiet Mode are the same ones the topobjowner node gives its entries of
            ' those names, even though the slot numbers differ (Server is slot 6 here, slot 2
            ' there). A change to one node's numbers has to be matched in the other.
            .SharedValuesGroupIndex = 68
            .InputControlType = InputControlTypeEnum.TextBox
            ' Server's ExclusiveList holds the Domain switch between dashes, and Domain's holds
            ' -s, so the two entries point at each other. Renaming either switch means editing the
            ' other entry's list.
            .ExclusiveList = "-d-"
            .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            .AutoQuote = True

            .SyntaxPosition = 10
        End With
        ' This block also copies SharedValuesGroupIndex and ExclusiveList. Any field set on the
        ' local but left out of its copy block is dropped, because only the slot is kept in the
        ' tree.
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(6)

            .DisplayName = MyCommandItem_6.DisplayName
            .Switch = MyCommandItem_6.Switch

            .Index = MyCommandItem_6.Index
            .SharedValuesGroupIndex = MyCommandItem_6.SharedValuesGroupIndex
            .InputControlType = MyCommandItem_6.InputControlType
            .ExclusiveList = MyCommandItem_6.ExclusiveList

            .PermanentBgColor = MyCommandItem_6.PermanentBgColor
            .PermanentBgColor = MyCommandItem_6.PermanentBgColor
            .PermanentFgColor = MyCommandItem_6.PermanentFgColor
            .IsDisabled = MyCommandItem_6.IsDisabled

            .AutoQuote = MyCommandItem_6.AutoQuote
            .AlwaysQuote = MyCommandItem_6.AlwaysQuote

            .SyntaxPosition = MyCommandItem_6.SyntaxPosition

        End With

        '''''' DOMAIN
        Dim MyCommandItem_7 As MyCommandItem
        MyCommandItem_7 = New MyCommandItem
        With MyCommandItem_7
            .DisplayName = "Domain"
            .Switch = "-d"
            .Index = 7
            .SharedValuesGroupIndex = 69
            .InputControlType = InputControlTypeEnum.TextBox
            .ExclusiveList = "-s-"
            .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            .AutoQuote = True

            .SyntaxPosition = 11
        End With
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(7)
            .DisplayName = MyCommandItem_7.DisplayName
            .Switch = MyCommandItem_7.Switch

            .Index = MyCommandItem_7.Index
            .SharedValuesGroupIndex = MyCommandItem_7.SharedValuesGroupIndex
            .InputControlType = MyCommandItem_7.InputControlType
            .ExclusiveList = MyCommandItem_7.ExclusiveList

            .PermanentBgColor = MyCommandItem_7.PermanentBgColor
            .PermanentBgColor = MyCommandItem_7.PermanentBgColor
            .PermanentFgColor = MyCommandItem_7.PermanentFgColor
            .IsDisabled = MyCommandItem_7.IsDisabled

            .AutoQuote = MyCommandItem_7.AutoQuote
            .AlwaysQuote = MyCommandItem_7.AlwaysQuote

            .SyntaxPosition = MyCommandItem_7.SyntaxPosition
        End With

        '''''' CONNECT AS USER
        Dim MyCommandItem_8 As MyCommandItem
        MyCommandItem_8 = New MyCommandItem
        With MyCommandItem_8
            .DisplayName = "Connect as User"
            .Switch = "-u"
            .Index = 8
            .SharedValuesGroupIndex = 70
            ' BrowseDialogType is set on this entry alone in the node, and only this copy block
            ' passes it on.
            .BrowseDialogType = BrowseDialogTypeStruct.Users
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            .AutoQuote = True

            .SyntaxPosition = 12
        End With
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(8)
            .DisplayName = MyCommandItem_8.DisplayName
            .Switch = MyCommandItem_8.Switch

            .Index = MyCommandItem_8.Index
            .SharedValuesGroupIndex = MyCommandItem_8.SharedValuesGroupIndex
            .BrowseDialogType = MyCommandItem_8.BrowseDialogType
            .InputControlType = MyCommandItem_8.InputControlType

            .PermanentBgColor = MyCommandItem_8.PermanentBgColor
            .PermanentBgColor = MyCommandItem_8.PermanentBgColor
            .PermanentFgColor = MyCommandItem_8.PermanentFgColor
            .IsDisabled = MyCommandItem_8.IsDisabled

            .AutoQuote = MyCommandItem_8.AutoQuote
            .AlwaysQuote = MyCommandItem_8.AlwaysQuote

            .SyntaxPosition = MyCommandItem_8.SyntaxPosition
        End With

        '''''' PASSWORD
        Dim MyCommandItem_9 As MyCommandItem
        MyCommandItem_9 = New MyCommandItem
        With MyCommandItem_9
            .DisplayName = "Password"
            .Switch = "-p"
            .Index = 9
            .SharedValuesGroupIndex = 71
            .InputControlType = InputControlTypeEnum.TextBox
            ' IsPassword is set on this entry alone, and only this copy block carries it into the
            ' slot.
            .IsPassword = True
            .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            .AutoQuote = True

            .SyntaxPosition = 13
        End With
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(9)
            .DisplayName = MyCommandItem_9.DisplayName
            .Switch = MyCommandItem_9.Switch

            .Index = MyCommandItem_9.Index
            .SharedValuesGroupIndex = MyCommandItem_9.SharedValuesGroupIndex
            .InputControlType = MyCommandItem_9.InputControlType
            .IsPassword = MyCommandItem_9.IsPassword

            .PermanentBgColor = MyCommandItem_9.PermanentBgColor
            .PermanentBgColor = MyCommandItem_9.PermanentBgColor
            .PermanentFgColor = MyCommandItem_9.PermanentFgColor
            .IsDisabled = MyCommandItem_9.IsDisabled

            .AutoQuote = MyCommandItem_9.AutoQuote
            .AlwaysQuote = MyCommandItem_9.AlwaysQuote

            .SyntaxPosition = MyCommandItem_9.SyntaxPosition


        End With


        ''''' CONTINUOUS MODE
        Dim MyCommandItem_10 As MyCommandItem
        ' Continuous Mode, Quiet Mode and List Output are checkboxes in colour group 2. Like items
        ' 1 to 5, their copy blocks leave out AutoQuote and AlwaysQuote.
        MyCommandItem_10 = New MyCommandItem
        With MyCommandItem_10
            .DisplayName = "Continuous Mode"
            .Switch = "-c"
            .Index = 10
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = 14
        End With
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(10)
            .DisplayName = MyCommandItem_10.DisplayName
            .Switch = MyCommandItem_10.Switch

            .Index = MyCommandItem_10.Index
            .InputControlType = MyCommandItem_10.InputControlType

            .PermanentBgColor = MyCommandItem_10.PermanentBgColor
            .PermanentBgColor = MyCommandItem_10.PermanentBgColor
            .PermanentFgColor = MyCommandItem_10.PermanentFgColor
            .IsDisabled = MyCommandItem_10.IsDisabled

            .SyntaxPosition = MyCommandItem_10.SyntaxPosition

        End With

        ''''' QUIET MODE
        Dim MyCommandItem_11 As MyCommandItem
        MyCommandItem_11 = New MyCommandItem
        With MyCommandItem_11
            .DisplayName = "Quiet Mode"
            .Switch = "-q"
            .Index = 11
            ' Quiet Mode is the only checkbox in this node with a SharedValuesGroupIndex, and its
            ' copy block is the only checkbox block that copies one.
            .SharedValuesGroupIndex = 72
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = 15
        End With
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(11)
            .DisplayName = MyCommandItem_11.DisplayName
            .Switch = MyCommandItem_11.Switch

            .Index = MyCommandItem_11.Index
            .SharedValuesGroupIndex = MyCommandItem_11.SharedValuesGroupIndex
            .InputControlType = MyCommandItem_11.InputControlType

            .PermanentBgColor = MyCommandItem_11.PermanentBgColor
            .PermanentBgColor = MyCommandItem_11.PermanentBgColor
            .PermanentFgColor = MyCommandItem_11.PermanentFgColor
            .IsDisabled = MyCommandItem_11.IsDisabled

            .SyntaxPosition = MyCommandItem_11.SyntaxPosition

        End With

        ''''' LIST OUTPUT
        Dim MyCommandItem_12 As MyCommandItem
        MyCommandItem_12 = New MyCommandItem
        With MyCommandItem_12
            .DisplayName = "List Output"
            .Switch = "-l"
            .Index = 12
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = 16
        End With
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(12)
            .DisplayName = MyCommandItem_12.DisplayName
            .Switch = MyCommandItem_12.Switch

            .Index = MyCommandItem_12.Index
            .InputControlType = MyCommandItem_12.InputControlType

            .PermanentBgColor = MyCommandItem_12.PermanentBgColor
            .PermanentBgColor = MyCommandItem_12.PermanentBgColor
            .PermanentFgColor = MyCommandItem_12.PermanentFgColor
            .IsDisabled = MyCommandItem_12.IsDisabled

            .SyntaxPosition = MyCommandItem_12.SyntaxPosition

        End With

        '''''' Input/Output Format ENUMERATION
        Dim MyCommandItem_13 As MyCommandItem
        MyCommandItem_13 = New MyCommandItem
        With MyCommandItem_13
            .DisplayName = "Input/Output Format"
            ' The entry's own Switch is empty. The switches -uc, -uco and -uci are set on the
            ' three combo entries instead.
            .Switch = ""
            .Index = 13
            .InputControlType = InputControlTypeEnum.ComboBox
            .ForceTextValueColorToSwitchColor = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = 17

            ' New MyComboBoxItemStruct(2) {} has upper bound 2, giving slots 0 to 2 to match Count
            ' = 3. The array has to be allocated before the three entries are filled by index.
            .ComboBoxItems.Item = New MyComboBoxItemStruct(2) {}
            .ComboBoxItems.Count = 3
            .ComboBoxItems.Item(0).DisplayName = "UC"
            .ComboBoxItems.Item(0).Switch = "-uc"

            .ComboBoxItems.Item(1).DisplayName = "UCO"
            .ComboBoxItems.Item(1).Switch = "-uco"

            .ComboBoxItems.Item(2).DisplayName = "UCI"
            .ComboBoxItems.Item(2).Switch = "-uci"

        End With
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(13)
            .DisplayName = MyCommandItem_13.DisplayName
            .Switch = MyCommandItem_13.Switch

            .Index = MyCommandItem_13.Index
            .InputControlType = MyCommandItem_13.InputControlType
            .ForceTextValueColorToSwitchColor = MyCommandItem_13.ForceTextValueColorToSwitchColor

            .PermanentBgColor = MyCommandItem_13.PermanentBgColor
            .PermanentBgColor = MyCommandItem_13.PermanentBgColor
            .PermanentFgColor = MyCommandItem_13.PermanentFgColor
            .IsDisabled = MyCommandItem_13.IsDisabled

            .SyntaxPosition = MyCommandItem_13.SyntaxPosition

            ' Arrays are reference types, so the slot's ComboBoxItems.Item becomes the same
            ' three-entry array built on the local rather than a copy of it. Count is copied next
            ' so the slot's count agrees with that array.
            .ComboBoxItems.Item = MyCommandItem_13.ComboBoxItems.Item
            .ComboBoxItems.Count = MyCommandItem_13.ComboBoxItems.Count

        End With

        '''''' HELP

        Dim MyCommandItem_14 As MyCommandItem
        MyCommandItem_14 = New MyCommandItem
        With MyCommandItem_14

            ' The Help entry sets no InputControlType, and its copy block copies none, so this
            ' function leaves the slot's InputControlType as it is.
            .DisplayName = "Help"
            .Switch = "/?"
            .Index = 14
            .ExecuteOnDBLClick = True
            .IsHelpItem = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_

            .SyntaxPosition = 18
        End With


        ' ExecuteOnDBLClick and IsHelpItem are copied only in this block, and Help is the only
        ' entry in the node that sets them.
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(14)
            .DisplayName = MyCommandItem_14.DisplayName
            .Switch = MyCommandItem_14.Switch

            .Index = MyCommandItem_14.Index
            .ExecuteOnDBLClick = MyCommandItem_14.ExecuteOnDBLClick
            .IsHelpItem = MyCommandItem_14.IsHelpItem


            .PermanentBgColor = MyCommandItem_14.PermanentBgColor
            .PermanentBgColor = MyCommandItem_14.PermanentBgColor
            .PermanentFgColor = MyCommandItem_14.PermanentFgColor
            .IsDisabled = MyCommandItem_14.IsDisabled

            .SyntaxPosition = MyCommandItem_14.SyntaxPosition
        End With

    End Function

End Module
