''' <summary>
''' Fills the option list for the contact form of the dsadd command, stored at sub-item 1 of
''' sub-item 0 under the tree entry at parentIndeX_, the slot that InitializeDSADDData names Contact
''' just before calling this function. The list header is set first, the item array is then
''' reallocated to 24 slots, and one With block per slot fills an option in slot order. Each option
''' records a display name, a switch, an input control, a background colour band and a
''' SyntaxPosition that continues after the position 2 used by the object-type keywords.
''' </summary>
Module DSADD_Contact_declaratons

    Public Function InitializeDSADDContact(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        ' Header of the contact option list. The Count of 24 matches the slots 0 to 23 that the
        ' ReDim below creates, so adding or removing an option means changing both numbers
        ' together.
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0). _
                    SubCommandsCollection.Item(1).SubCommandsCollection
            .Count = 24
            ' False here, the opposite of the object-type list in InitializeDSADDData, which sets
            ' it True; IsEndOfBranch is likewise True here and False there.
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 lies outside every valid slot from 0 to 23.
            .CurrentlySelectedItemIndex = -1
            ' Only this contact level sets a ParentName; the object-type list above it leaves it
            ' unset.
            .ParentName = "DSADD Contact"
        End With

        ' ReDim without Preserve replaces the item array with a new one of 24 elements (upper
        ' bound 23), so it has to run before the With blocks below fill each slot; running it
        ' after them would discard every value they set.
        ReDim ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(23)

        '0. Contact DN
        '1. -fn First Name
        '2. -mi Middle Initial
        '3. -ln Last Name
        '4. -display Display Name
        '5. -desc Description
        '6. [-office Office]
        '7. -tel Phone Number
        '8. [[-email] E-mail]
        '9. [-hometel Home Phone]
        '10. [-pager Pager Number]
        '11. [-mobile Cell Phone Number]
        '12. [-fax Fax Number]
        '13. [-iptel IP Phone Number]
        '14. [-title Title]
        '15. [-dept Department]
        '16. [-company Company]
        '17. [[-s] Server]
        '18. [[-d] Domain]
        '19. [[-u] Username]
        '20. [[-p] {* | Password}]
        '21. [-q]
        '22. ["-uc" | "-uco" | "-uci"]
        '23. [/?]

        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1). _
            SubCommandsCollection.Item(0)
            ' Contact DN is the only option with IsRequired set and the only one that never
            ' assigns a Switch, while every other slot sets one, even if only an empty one.
            .DisplayName = "Contact DN"
            .Index = 0
            .InputControlType = InputControlTypeEnum.TextBox
            ' Background colours run in bands by slot: group 1 for slots 0 to 5, group 2 for 6 to
            ' 16, group 3 for 17 to 20, group 4 for 21 and 22, and a separate help colour for slot
            ' 23, so a new option takes the colour of the band it joins.
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' AutoQuote is set on every text-box option, slots 0 to 20, and left unset on the
            ' check box, the combo box and the help slot.
            .AutoQuote = True
            .SyntaxPosition = 3
            .IsRequired = True
        End With

        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1). _
            SubCommandsCollection.Item(1)
            .DisplayName = "First Name"
            .Switch = "-fn"
            ' Index repeats the array slot in every option of this list, so moving an option to
            ' another slot means updating its Index as well.
            .Index = 1
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .AutoQuote = True
            ' SyntaxPosition is the slot number plus 3 for every option here, for example slot 1
            ' at 4 and slot 23 at 26; keeping that pattern after an insertion means raising the
            ' position of each later slot by one.
            .SyntaxPosition = 4
        End With

        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1). _
            SubCommandsCollection.Item(2)
            .DisplayName = "Middle Initial"
            .Switch = "-mi"
            .Index = 2
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 5
        End With

        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1). _
            SubCommandsCollection.Item(3)
            .DisplayName = "Last Name"
            .Switch = "-ln"
            .Index = 3
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 6
        End With

        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1). _
            SubCommandsCollection.Item(4)
            .DisplayName = "Display Name"
            .Switch = "-display"
            .Index = 4
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 7
        End With
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1). _
            SubCommandsCollection.Item(5)
            .DisplayName = "Description"
            .Switch = "-desc"
            .Index = 5
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 8
        End With

        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1). _
            SubCommandsCollection.Item(6)
            .DisplayName = "Office"
            .Switch = "-office"
            .Index = 6
            .InputControlType = InputControlTypeEnum.TextBox
            ' Office opens the group 2 colour band, which continues through Company at slot 16,
            ' although the code comment above brackets Office as optional and leaves Phone Number
            ' unbracketed.
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 9
        End With

        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1). _
            SubCommandsCollection.Item(7)
            .DisplayName = "Phone Number"
            .Switch = "-tel"
            .Index = 7
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 10
        End With

        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1). _
            SubCommandsCollection.Item(8)
            .DisplayName = "Email"
            .Switch = "-email"
            .Index = 8
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 11
        End With

        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1). _
            SubCommandsCollection.Item(9)
            .DisplayName = "Home Phone"
            .Switch = "-hometel"
            .Index = 9
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 12
        End With

        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1). _
            SubCommandsCollection.Item(10)
            .DisplayName = "Pager Number"
            .Switch = "-pager"
            .Index = 10
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 13
        End With

        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1). _
            SubCommandsCollection.Item(11)
            .DisplayName = "Cell Phone Number"
            .Switch = "-mobile"
            .Index = 11
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 14
        End With


        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1). _
            SubCommandsCollection.Item(12)
            .DisplayName = "Fax Number"
            .Switch = "-fax"
            .Index = 12
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 15
        End With

        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1). _
            SubCommandsCollection.Item(13)
            .DisplayName = "IP Phone Number"
            .Switch = "-iptel"
            .Index = 13
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 16
        End With

        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1). _
            SubCommandsCollection.Item(14)
            .DisplayName = "Title"
            .Switch = "-title"
            .Index = 14
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 17
        End With

        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1). _
            SubCommandsCollection.Item(15)
            .DisplayName = "Department"
            .Switch = "-dept"
            .Index = 15
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 18
        End With


        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1). _
            SubCommandsCollection.Item(16)
            .DisplayName = "Company"
            .Switch = "-company"
            .Index = 16
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 19
        End With

        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1). _
            SubCommandsCollection.Item(17)
            .DisplayName = "Server"
            .Switch = "-s"
            .Index = 17
            ' Slots 17 to 21 are the only options with a SharedValuesGroupIndex, numbered 68 to 72
            ' in slot order; every other option leaves it unset.
            .SharedValuesGroupIndex = 68
            .InputControlType = InputControlTypeEnum.TextBox
            ' Server and Domain name each other in ExclusiveList, each switch wrapped in hyphens
            ' (-d- here, -s- on Domain); the pairing is written on both items, so renaming either
            ' switch means editing the other item's list too.
            .ExclusiveList = "-d-"
            ' Group 3 colour covers the four connection options, Server through Password in slots
            ' 17 to 20.
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 20
        End With

        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1). _
            SubCommandsCollection.Item(18)
            .DisplayName = "Domain"
            .Switch = "-d"
            .Index = 18
            .SharedValuesGroupIndex = 69
            .InputControlType = InputControlTypeEnum.TextBox
            .ExclusiveList = "-s-"
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 21
        End With

        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1). _
            SubCommandsCollection.Item(19)
            ' The label differs from the Username entry in the list comment above; this is the
            ' only option in the list with a BrowseDialogType, set to Users.
            .DisplayName = "Connect as User"
            .Switch = "-u"
            .Index = 19
            .SharedValuesGroupIndex = 70
            .BrowseDialogType = BrowseDialogTypeStruct.Users
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 22
        End With

        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1). _
            SubCommandsCollection.Item(20)
            .DisplayName = "Password"
            .Switch = "-p"
            .Index = 20
            .SharedValuesGroupIndex = 71
            ' Only the Password option sets IsPassword; it still uses the same TextBox control and
            ' AutoQuote setting as the other text options.
            .IsPassword = True
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 23
        End With

        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1). _
            SubCommandsCollection.Item(21)
            .DisplayName = "Quiet Mode"
            .Switch = "-q"
            .Index = 21
            .SharedValuesGroupIndex = 72
            ' The only CheckBox in the list; like the combo box and help slots it sets no
            ' AutoQuote, and it opens the group 4 colour band.
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            .SyntaxPosition = 24
        End With

        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1). _
            SubCommandsCollection.Item(22)
            .DisplayName = "Input/Output Format"
            ' The item itself carries an empty switch; the actual switches -uc, -uco and -uci are
            ' held on the three ComboBoxItems entries below, one per choice.
            .Switch = ""
            .Index = 22
            .InputControlType = InputControlTypeEnum.ComboBox
            ' Set only on this option in the list.
            .ForceTextValueColorToSwitchColor = True
            .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            .SyntaxPosition = 25
            ' A ReDim upper bound of 2 gives three entries, matching the Count of 3 on the next
            ' line; both must change together if a format is added or removed.
            ReDim .ComboBoxItems.Item(2)
            .ComboBoxItems.Count = 3

            .ComboBoxItems.Item(0).DisplayName = "UC"
            .ComboBoxItems.Item(0).Switch = "-uc"

            .ComboBoxItems.Item(1).DisplayName = "UCO"
            .ComboBoxItems.Item(1).Switch = "-uco"

            .ComboBoxItems.Item(2).DisplayName = "UCI"
            .ComboBoxItems.Item(2).Switch = "-uci"

        End With

        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1). _
            SubCommandsCollection.Item(23)
            .DisplayName = "Help"
            .Switch = "/?"
            .Index = 23
            ' Help is the only slot that sets no InputControlType and the only one marked
            ' ExecuteOnDBLClick and IsHelpItem, and it uses its own background colour instead of a
            ' numbered group.
            .ExecuteOnDBLClick = True
            .IsHelpItem = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .SyntaxPosition = 26
        End With


    End Function

End Module
