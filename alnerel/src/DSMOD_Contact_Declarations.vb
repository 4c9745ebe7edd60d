''' <summary>
''' Builds the option list of the DSMOD Contact node, the entry at slot 1 under slot 2 of the root
''' entry chosen by parentIndeX_, with twenty-five MyCommandItem entries. It first sizes the list
''' and sets its flags. It then fills each entry in its own local variable and stores it in the slot
''' whose number equals its Index. SyntaxPosition always equals Index plus 3, so the options run
''' from 3 to 27 and follow the object keyword, which the DSMOD setup places at position 2. It must
''' run after InitializeDSMODData has allocated the eight DSMOD entries, because it writes into
''' entry 1's child collection.
''' </summary>
Module DSMOD_Contact_Declarations

    Public Function InitializeDSMODContact(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        ' *** DSMOD Contact *** '

        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Count = 25
        ' The Count of 25 set above and the array allocated below, with slots 0 to 24, are kept
        ' equal, and every slot is filled further down. Adding or removing an option means
        ' changing both. ExtractDataOfSelectedItemOnly is False here, while the DSMOD level above
        ' sets it True.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        ' Marks this list as a leaf: the contact options have no sub-lists of their own, unlike
        ' the DSMOD level, which sets IsEndOfBranch to False.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.IsEndOfBranch = True
        ' Starts with no option selected; -1 lies outside the valid range of 0 to 24.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        ' The same label, "DSMOD Contact", appears in this routine's header comment, so both
        ' should change together.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.ParentName = "DSMOD Contact"
        ' An upper bound of 24 gives 25 slots. Allocating a fresh array drops any earlier entries,
        ' so running this routine again rebuilds the list from scratch.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item = New MyCommandItem(24) {}

        '--- Contact DN(s) *** '
        Dim item0_, item1_, item2_, item3_, item4_, item5_, item6_, item7_, item8_, item9_, item10_, item11_, item12_, item13_, item14_, item15_, item16_, item17_, item18_, item19_, item20_, item21_, item22_, item23_, item24_ As New MyCommandItem

        ' The contact distinguished names form the only option without a Switch and the only one
        ' with IsRequired set. Their value sits at syntax position 3, directly after the object
        ' keyword.
        With item0_
            .DisplayName = "Contact DN(s)"
            .Index = 0
            .InputControlType = InputControlTypeEnum.TextBox
            ' The colours form bands: items 0 to 5 use group 1, items 6 to 16 use group 2, items
            ' 17 to 20 (connection settings) use group 3, and items 21 to 23 use group 4. The help
            ' item has its own colour.
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .AutoQuote = True
            ' Worked example: Index 0 gives position 3. The rule holds for every item down to
            ' Index 24, which gives position 27.
            .SyntaxPosition = 3
            .IsRequired = True
        End With
        ' Each item goes into the slot equal to its Index. Storing it elsewhere would leave the
        ' slot number and Index out of step, and the positions would then disagree with the array
        ' order.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0) = item0_
        '--- First Name *** '
        With item1_
            .DisplayName = "First Name"
            ' From here on, each text-box option pairs a Switch, written ahead of the value, with
            ' AutoQuote set to True. The two checkbox items and the combo box further down do not
            ' set AutoQuote.
            .Switch = "-fn"
            .Index = 1
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 4
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1) = item1_
        '--- Middle Initial *** '
        With item2_
            .DisplayName = "Middle Initial"
            .Switch = "-mi"
            .Index = 2
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .AutoQuote = True
            ' Middle Initial keeps the same pattern as its neighbours, with position 5 from Index
            ' 2.
            .SyntaxPosition = 5
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2) = item2_
        '--- Last Name *** '
        With item3_
            .DisplayName = "Last Name"
            .Switch = "-ln"
            .Index = 3
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 6
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3) = item3_
        '--- Display Name *** '
        With item4_
            .DisplayName = "Display Name"
            .Switch = "-display"
            .Index = 4
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 7
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4) = item4_
        '--- Description *** '
        With item5_
            .DisplayName = "Description"
            .Switch = "-desc"
            .Index = 5
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 8
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5) = item5_
        '--- Office *** '
        With item6_
            .DisplayName = "Office"
            .Switch = "-office"
            .Index = 6
            .InputControlType = InputControlTypeEnum.TextBox
            ' Office is the first option in colour group 2, which covers the address and phone
            ' fields through Company at Index 16.
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 9
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(6) = item6_
        '--- Phone Number ** '
        With item7_
            .DisplayName = "Phone Number"
            .Switch = "-tel"
            .Index = 7
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .AutoQuote = True
            ' Phone Number uses "-tel", while the home, mobile, pager, fax and IP variants below
            ' each carry their own switch.
            .SyntaxPosition = 10
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(7) = item7_
        '--- Email *** '
        With item8_
            .DisplayName = "Email"
            .Switch = "-email"
            .Index = 8
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 11
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(8) = item8_
        '--- Home Phone *** '
        With item9_
            .DisplayName = "Home Phone"
            .Switch = "-hometel"
            .Index = 9
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 12
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(9) = item9_
        '--- Pager Number *** '
        With item10_
            .DisplayName = "Pager Number"
            .Switch = "-pager"
            .Index = 10
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 13
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(10) = item10_
        '--- Cell Phone Number ** '
        With item11_
            .DisplayName = "Cell Phone Number"
            ' The display text says "Cell Phone Number", but the switch that is produced is
            ' "-mobile".
            .Switch = "-mobile"
            .Index = 11
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 14
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(11) = item11_
        '--- Fax Number *** '
        With item12_
            .DisplayName = "Fax Number"
            .Switch = "-fax"
            .Index = 12
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 15
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(12) = item12_
        '--- IP Phone Number *** '
        With item13_
            .DisplayName = "IP Phone Number"
            .Switch = "-iptel"
            .Index = 13
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 16
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(13) = item13_
        '--- Title ** '
        With item14_
            .DisplayName = "Title"
            .Switch = "-title"
            .Index = 14
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 17
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(14) = item14_
        '--- Department *** '
        With item15_
            .DisplayName = "Department"
            .Switch = "-dept"
            .Index = 15
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 18
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(15) = item15_
        '--- Company *** '
        With item16_
            .DisplayName = "Company"
            .Switch = "-company"
            .Index = 16
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .AutoQuote = True
            ' Company closes colour group 2 at position 19.
            .SyntaxPosition = 19
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(16) = item16_
        '--- Server ** '
        With item17_
            .DisplayName = "Server"
            .Switch = "-s"
            .Index = 17
            ' Server, Domain, Connect as User, Password and Quiet Mode carry consecutive
            ' SharedValuesGroupIndex values from 68 to 72. Continuous Mode sets none, and no other
            ' option sets one either.
            .SharedValuesGroupIndex = 68
            .InputControlType = InputControlTypeEnum.TextBox
            ' The ExclusiveList "-d-" names Domain's switch wrapped in dashes. Domain's list "-s-"
            ' names this item's switch in the same form, so the two entries point at each other.
            .ExclusiveList = "-d-"
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 20
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(17) = item17_
        '--- Domain * '
        With item18_
            .DisplayName = "Domain"
            .Switch = "-d"
            .Index = 18
            .SharedValuesGroupIndex = 69
            .InputControlType = InputControlTypeEnum.TextBox
            ' This mirrors Server's ExclusiveList: the dash-wrapped "-s-" refers back to the
            ' Server switch at Index 17.
            .ExclusiveList = "-s-"
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 21
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(18) = item18_
        '--- Connect as User ** '
        With item19_
            .DisplayName = "Connect as User"
            .Switch = "-u"
            .Index = 19
            .SharedValuesGroupIndex = 70
            ' This is the only contact option that sets a BrowseDialogType; it uses the Users
            ' dialog.
            .BrowseDialogType = BrowseDialogTypeStruct.Users
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 22
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(19) = item19_
        '--- Password ** '
        With item20_
            .DisplayName = "Password"
            .Switch = "-p"
            .Index = 20
            .SharedValuesGroupIndex = 71
            ' This is the only option with IsPassword set; it still uses a plain text box and
            ' AutoQuote like the others.
            .IsPassword = True
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 23
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(20) = item20_
        '--- Continuous Mode  '
        With item21_
            .DisplayName = "Continuous Mode"
            .Switch = "-c"
            .Index = 21
            ' Continuous Mode and Quiet Mode are checkboxes. Each contributes only its switch, so
            ' neither sets AutoQuote.
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            .SyntaxPosition = 24
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(21) = item21_
        '--- Quiet Mode  '
        With item22_
            .DisplayName = "Quiet Mode"
            .Switch = "-q"
            .Index = 22
            .SharedValuesGroupIndex = 72
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            .SyntaxPosition = 25
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(22) = item22_
        '--- Input/Output Format  '
        With item23_
            .DisplayName = "Input/Output Format"
            .Index = 23
            ' The combo box has no Switch of its own. The chosen entry supplies "-uc", "-uco" or
            ' "-uci" instead.
            .InputControlType = InputControlTypeEnum.ComboBox
            ' This is the only option in the list with ForceTextValueColorToSwitchColor set.
            .ForceTextValueColorToSwitchColor = True
            .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            .SyntaxPosition = 26

            ' An upper bound of 2 gives three slots, matching the Count of 3 on the next line.
            ' Every slot, 0 to 2, is filled below.
            .ComboBoxItems.Item = (New MyComboBoxItemStruct(2) {})
            .ComboBoxItems.Count = 3

            .ComboBoxItems.Item(0).DisplayName = "UC"
            .ComboBoxItems.Item(0).Switch = "-uc"

            .ComboBoxItems.Item(1).DisplayName = "UCO"
            .ComboBoxItems.Item(1).Switch = "-uco"

            .ComboBoxItems.Item(2).DisplayName = "UCI"
            .ComboBoxItems.Item(2).Switch = "-uci"

        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(23) = item23_
        '*** Help Item ***
        With item24_
            .DisplayName = "Help"
            ' The help entry sends "/?". It sets no InputControlType, runs on a double click and
            ' has its own background colour.
            .Switch = "/?"
            .Index = 24
            .ExecuteOnDBLClick = True
            .IsHelpItem = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .SyntaxPosition = 27
        End With
        ' Slot 24 is the last one in the array, so after this store all 25 entries from the
        ' allocation are filled.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(24) = item24_

    End Function

End Module
