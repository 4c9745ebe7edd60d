''' <summary>
''' Fills the sibling node at sub-item 1 under the same path the domain-controller initializer uses
''' (ADCommandsVirtualListviewTrEE_, then parentIndeX_, sub-item 1 and sub-item 4) with eleven
''' entries for the -topobjowner form of DSGET Server. The function sets Count and the node flags,
''' allocates an eleven-slot array, and then fills slots 0 to 10 in order, each from a fresh local
''' MyCommandItem copied into the slot field by field. Apart from slot 1, every entry repeats an
''' entry of the domain-controller node at a lower slot number. This function does not set any field
''' that a copy block leaves out.
''' </summary>
Module DSGET_Server_topobjowner_Declarations


    ''' <summary>
    ''' This function initializes ONLY the CONTENT of the collection. All other fields are filled with default values upon assignement to ADCommandsVirtual_(parentIndeX_).SubCommandsCollection.
    ''' </summary>
    Public Function InitializeDSGETServerTopObjOwner(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        ' Count 11 matches New MyCommandItem(10) {} below, whose upper bound 10 gives slots 0 to
        ' 10. The domain-controller node uses 15 and 14 for the same pair.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.Count = 11

        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.IsEndOfBranch = True
        ' -1 is below the lowest slot index 0, so none of the eleven entries is chosen when the
        ' node starts.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        ' This is the same ParentName the domain-controller node sets on its node in the
        ' neighbouring slot 0 of this parent collection.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.ParentName = "DSGET Server"


        ' The array must exist before any copy block indexes into it. Assigning a new one replaces
        ' whatever array this node held before.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.Item = New MyCommandItem(10) {}


        '/////////////   ITEM GROUP #1


        Dim MyCommandItem_0 As MyCommandItem


        MyCommandItem_0 = New MyCommandItem
        With MyCommandItem_0
            .DisplayName = "Server DN(s)"
            .Index = 0
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .AutoQuote = True
            ' SyntaxPosition equals Index + 4 for every entry here too: 4 for Index 0 and 14 for
            ' Help at Index 10. The shared entries therefore get lower positions than in the
            ' domain-controller node; Server, for example, is 6 here and 10 there.
            .SyntaxPosition = 4
            .IsRequired = True
        End With
        ' Switch, PermanentFgColor, IsDisabled and AlwaysQuote are not set on the local, so
        ' they reach the slot as New MyCommandItem leaves them.
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0)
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

            .IsRequired = MyCommandItem_0.IsRequired
            .AlwaysQuote = MyCommandItem_0.AlwaysQuote

        End With

        '/////////////   ITEM GROUP #5
        Dim MyCommandItem_1 As MyCommandItem


        MyCommandItem_1 = New MyCommandItem
        With MyCommandItem_1
            ' The one entry specific to this node is a TextBox with AutoQuote set, in colour group
            ' 5, a group the domain-controller node does not use.
            .DisplayName = "Display Top Object Owners"
            .Switch = "-topobjowner"
            .Index = 1
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_5_BackgroundColoR_
            .AutoQuote = True

            .SyntaxPosition = 5
        End With
        ' AutoQuote is copied but AlwaysQuote is not, unlike the Server to Password blocks below
        ' that copy both, so this function does not set this slot's AlwaysQuote.
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1)
            .DisplayName = MyCommandItem_1.DisplayName
            .Switch = MyCommandItem_1.Switch

            .Index = MyCommandItem_1.Index
            .InputControlType = MyCommandItem_1.InputControlType

            .PermanentBgColor = MyCommandItem_1.PermanentBgColor
            .PermanentBgColor = MyCommandItem_1.PermanentBgColor
            .PermanentFgColor = MyCommandItem_1.PermanentFgColor
            .IsDisabled = MyCommandItem_1.IsDisabled

            .AutoQuote = MyCommandItem_1.AutoQuote
            .SyntaxPosition = MyCommandItem_1.SyntaxPosition

        End With

        '//////////// ITEM GROUP #4
        '''''' SERVER
        Dim MyCommandItem_2 As MyCommandItem
        MyCommandItem_2 = New MyCommandItem
        With MyCommandItem_2
            .DisplayName = "Server"
            .Switch = "-s"
            .Index = 2
            ' The values 68 to 72 on Server, Domain, Connect as User, Password and Quiet Mode
            ' repeat those the domain-controller node gives the same entries. Keep both nodes in
            ' step when changing one.
            .SharedValuesGroupIndex = 68
            .InputControlType = InputControlTypeEnum.TextBox
            ' Server lists the Domain switch between dashes and Domain lists -s, so the two
            ' entries point at each other. Renaming either switch means updating the other entry's
            ' list.
            .ExclusiveList = "-d-"

            .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 6
        End With
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2)

            .DisplayName = MyCommandItem_2.DisplayName
            .Switch = MyCommandItem_2.Switch
            .Index = MyCommandItem_2.Index
            .SharedValuesGroupIndex = MyCommandItem_2.SharedValuesGroupIndex
            .InputControlType = MyCommandItem_2.InputControlType
            .ExclusiveList = MyCommandItem_2.ExclusiveList

            .PermanentBgColor = MyCommandItem_2.PermanentBgColor
            .PermanentBgColor = MyCommandItem_2.PermanentBgColor
            .PermanentFgColor = MyCommandItem_2.PermanentFgColor
            .IsDisabled = MyCommandItem_2.IsDisabled

            .AutoQuote = MyCommandItem_2.AutoQuote
            .AlwaysQuote = MyCommandItem_2.AlwaysQuote

            .SyntaxPosition = MyCommandItem_2.SyntaxPosition

        End With

        '''''' DOMAIN
        Dim MyCommandItem_3 As MyCommandItem
        MyCommandItem_3 = New MyCommandItem
        With MyCommandItem_3
            .DisplayName = "Domain"
            .Switch = "-d"
            .Index = 3
            .SharedValuesGroupIndex = 69
            .InputControlType = InputControlTypeEnum.TextBox
            .ExclusiveList = "-s-"
            .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 7
        End With
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3)
            .DisplayName = MyCommandItem_3.DisplayName
            .Switch = MyCommandItem_3.Switch

            .Index = MyCommandItem_3.Index
            .SharedValuesGroupIndex = MyCommandItem_3.SharedValuesGroupIndex
            .InputControlType = MyCommandItem_3.InputControlType
            .ExclusiveList = MyCommandItem_3.ExclusiveList

            .PermanentBgColor = MyCommandItem_3.PermanentBgColor
            .PermanentBgColor = MyCommandItem_3.PermanentBgColor
            .PermanentFgColor = MyCommandItem_3.PermanentFgColor
            .IsDisabled = MyCommandItem_3.IsDisabled

            .AutoQuote = MyCommandItem_3.AutoQuote
            .AlwaysQuote = MyCommandItem_3.AlwaysQuote

            .SyntaxPosition = MyCommandItem_3.SyntaxPosition
        End With

        '''''' CONNECT AS USER
        Dim MyCommandItem_4 As MyCommandItem
        MyCommandItem_4 = New MyCommandItem
        With MyCommandItem_4
            .DisplayName = "Connect as User"
            .Switch = "-u"
            .Index = 4
            .SharedValuesGroupIndex = 70
            ' BrowseDialogType is set on this entry alone, and only this copy block passes it into
            ' the slot.
            .BrowseDialogType = BrowseDialogTypeStruct.Users
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            .AutoQuote = True

            .SyntaxPosition = 8
        End With
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4)
            .DisplayName = MyCommandItem_4.DisplayName
            .Switch = MyCommandItem_4.Switch

            .Index = MyCommandItem_4.Index
            .SharedValuesGroupIndex = MyCommandItem_4.SharedValuesGroupIndex
            .BrowseDialogType = MyCommandItem_4.BrowseDialogType
            .InputControlType = MyCommandItem_4.InputControlType

            .PermanentBgColor = MyCommandItem_4.PermanentBgColor
            .PermanentBgColor = MyCommandItem_4.PermanentBgColor
            .PermanentFgColor = MyCommandItem_4.PermanentFgColor
            .IsDisabled = MyCommandItem_4.IsDisabled

            .AutoQuote = MyCommandItem_4.AutoQuote
            .AlwaysQuote = MyCommandItem_4.AlwaysQuote

            .SyntaxPosition = MyCommandItem_4.SyntaxPosition
        End With

        '''''' PASSWORD
        Dim MyCommandItem_5 As MyCommandItem
        MyCommandItem_5 = New MyCommandItem
        With MyCommandItem_5
            .DisplayName = "Password"
            .Switch = "-p"
            .Index = 5
            .SharedValuesGroupIndex = 71
            .InputControlType = InputControlTypeEnum.TextBox
            ' IsPassword is set only here, and the copy block must carry it or this function
            ' leaves the slot's value unset.
            .IsPassword = True
            .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            .AutoQuote = True

            .SyntaxPosition = 9
        End With
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5)
            .DisplayName = MyCommandItem_5.DisplayName
            .Switch = MyCommandItem_5.Switch

            .Index = MyCommandItem_5.Index
            .SharedValuesGroupIndex = MyCommandItem_5.SharedValuesGroupIndex
            .InputControlType = MyCommandItem_5.InputControlType
            .IsPassword = MyCommandItem_5.IsPassword

            .PermanentBgColor = MyCommandItem_5.PermanentBgColor
            .PermanentBgColor = MyCommandItem_5.PermanentBgColor
            .PermanentFgColor = MyCommandItem_5.PermanentFgColor
            .IsDisabled = MyCommandItem_5.IsDisabled

            .AutoQuote = MyCommandItem_5.AutoQuote
            .AlwaysQuote = MyCommandItem_5.AlwaysQuote

            .SyntaxPosition = MyCommandItem_5.SyntaxPosition


        End With


        ''''' CONTINUOUS MODE
        Dim MyCommandItem_6 As MyCommandItem
        ' Continuous Mode, Quiet Mode and List Output are checkboxes in colour group 2 whose copy
        ' blocks leave out AutoQuote and AlwaysQuote.
        MyCommandItem_6 = New MyCommandItem
        With MyCommandItem_6
            .DisplayName = "Continuous Mode"
            .Switch = "-c"
            .Index = 6
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = 10
        End With
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.Item(6)
            .DisplayName = MyCommandItem_6.DisplayName
            .Switch = MyCommandItem_6.Switch

            .Index = MyCommandItem_6.Index
            .InputControlType = MyCommandItem_6.InputControlType

            .PermanentBgColor = MyCommandItem_6.PermanentBgColor
            .PermanentBgColor = MyCommandItem_6.PermanentBgColor
            .PermanentFgColor = MyCommandItem_6.PermanentFgColor
            .IsDisabled = MyCommandItem_6.IsDisabled

            .SyntaxPosition = MyCommandItem_6.SyntaxPosition

        End With

        ''''' QUIET MODE
        Dim MyCommandItem_7 As MyCommandItem
        MyCommandItem_7 = New MyCommandItem
        With MyCommandItem_7
            .DisplayName = "Quiet Mode"
            .Switch = "-q"
            .Index = 7
            ' Quiet Mode is the only checkbox in this node with a SharedValuesGroupIndex, and its
            ' copy block is the only checkbox block that copies it.
            .SharedValuesGroupIndex = 72
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = 11
        End With
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.Item(7)
            .DisplayName = MyCommandItem_7.DisplayName
            .Switch = MyCommandItem_7.Switch

            .Index = MyCommandItem_7.Index
            .SharedValuesGroupIndex = MyCommandItem_7.SharedValuesGroupIndex
            .InputControlType = MyCommandItem_7.InputControlType

            .PermanentBgColor = MyCommandItem_7.PermanentBgColor
            .PermanentBgColor = MyCommandItem_7.PermanentBgColor
            .PermanentFgColor = MyCommandItem_7.PermanentFgColor
            .IsDisabled = MyCommandItem_7.IsDisabled

            .SyntaxPosition = MyCommandItem_7.SyntaxPosition

        End With

        ''''' LIST OUTPUT
        Dim MyCommandItem_8 As MyCommandItem
        MyCommandItem_8 = New MyCommandItem
        With MyCommandItem_8
            .DisplayName = "List Output"
            .Switch = "-l"
            .Index = 8
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = 12
        End With
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.Item(8)
            .DisplayName = MyCommandItem_8.DisplayName
            .Switch = MyCommandItem_8.Switch

            .Index = MyCommandItem_8.Index
            .InputControlType = MyCommandItem_8.InputControlType

            .PermanentBgColor = MyCommandItem_8.PermanentBgColor
            .PermanentBgColor = MyCommandItem_8.PermanentBgColor
            .PermanentFgColor = MyCommandItem_8.PermanentFgColor
            .IsDisabled = MyCommandItem_8.IsDisabled

            .SyntaxPosition = MyCommandItem_8.SyntaxPosition

        End With

        '''''' Input/Output Format ENUMERATION
        Dim MyCommandItem_9 As MyCommandItem
        MyCommandItem_9 = New MyCommandItem
        With MyCommandItem_9
            .DisplayName = "Input/Output Format"
            ' The entry's own Switch is empty. The switches -uc, -uco and -uci are set on the
            ' three combo entries instead.
            .Switch = ""
            .Index = 9
            .InputControlType = InputControlTypeEnum.ComboBox
            .ForceTextValueColorToSwitchColor = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = 13

            ' Upper bound 2 gives slots 0 to 2, matching Count = 3. The array must be allocated
            ' before its entries are filled by index.
            .ComboBoxItems.Item = New MyComboBoxItemStruct(2) {}
            .ComboBoxItems.Count = 3
            .ComboBoxItems.Item(0).DisplayName = "UC"
            .ComboBoxItems.Item(0).Switch = "-uc"

            .ComboBoxItems.Item(1).DisplayName = "UCO"
            .ComboBoxItems.Item(1).Switch = "-uco"

            .ComboBoxItems.Item(2).DisplayName = "UCI"
            .ComboBoxItems.Item(2).Switch = "-uci"

        End With
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.Item(9)
            .DisplayName = MyCommandItem_9.DisplayName
            .Switch = MyCommandItem_9.Switch

            .Index = MyCommandItem_9.Index
            .InputControlType = MyCommandItem_9.InputControlType
            .ForceTextValueColorToSwitchColor = MyCommandItem_9.ForceTextValueColorToSwitchColor

            .PermanentBgColor = MyCommandItem_9.PermanentBgColor
            .PermanentBgColor = MyCommandItem_9.PermanentBgColor
            .PermanentFgColor = MyCommandItem_9.PermanentFgColor
            .IsDisabled = MyCommandItem_9.IsDisabled

            .SyntaxPosition = MyCommandItem_9.SyntaxPosition

            ' Arrays are reference types, so the slot's ComboBoxItems.Item becomes the same array
            ' built on the local, not a copy of it. Count follows so the slot's count agrees with
            ' that array.
            .ComboBoxItems.Item = MyCommandItem_9.ComboBoxItems.Item
            .ComboBoxItems.Count = MyCommandItem_9.ComboBoxItems.Count

        End With

        '''''' HELP

        Dim MyCommandItem_10 As MyCommandItem
        MyCommandItem_10 = New MyCommandItem
        With MyCommandItem_10

            ' Help sets no InputControlType and its copy block copies none, so this function
            ' leaves the slot's InputControlType as it is.
            .DisplayName = "Help"
            .Switch = "/?"
            .Index = 10
            .ExecuteOnDBLClick = True
            .IsHelpItem = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_

            .SyntaxPosition = 14
        End With


        ' ExecuteOnDBLClick and IsHelpItem are copied only in this block, and no other entry in
        ' the node sets them.
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.Item(10)
            .DisplayName = MyCommandItem_10.DisplayName
            .Switch = MyCommandItem_10.Switch

            .Index = MyCommandItem_10.Index
            .ExecuteOnDBLClick = MyCommandItem_10.ExecuteOnDBLClick
            .IsHelpItem = MyCommandItem_10.IsHelpItem


            .PermanentBgColor = MyCommandItem_10.PermanentBgColor
            .PermanentBgColor = MyCommandItem_10.PermanentBgColor
            .PermanentFgColor = MyCommandItem_10.PermanentFgColor
            .IsDisabled = MyCommandItem_10.IsDisabled

            .SyntaxPosition = MyCommandItem_10.SyntaxPosition
        End With


    End Function

End Module
