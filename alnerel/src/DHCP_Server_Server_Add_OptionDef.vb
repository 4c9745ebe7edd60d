''' <summary>
''' Builds the nine input fields of the add option definition command under slot 2 of an existing
''' nested branch at parentIndeX_. It first sets the branch's item count, flags and label, then
''' allocates a nine-slot array and fills each slot in its own With block with a caption, input
''' control, switch text, colour group and syntax position. Each statement walks the same chain from
''' the top-level entry, so every link in that chain has to exist before the call. The array
''' allocation has to come before the With blocks, because they write into its slots by index.
''' </summary>
Module DHCP_Server_Server_Add_OptionDef
    ''' <summary>
    ''' Fills slot 2 of the shared add branch. Class and MScope use slots 0 and 1, and Scope uses
    ''' slot 3.
    ''' </summary>
    Public Function InitializeNetshDHCPServerServerAddOptionDefinitionData(ByVal parentIndeX_ As Integer) As _
        MyCommandItemCollection

        ' Count must match New MyCommandItem(8) below, which holds nine items, indexes 0 to 8.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection _
            .Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.Count = 9

        ' These flag values are the same as in the Class and Scope branches; only Count,
        ' ParentName and the items differ. A change to one branch's behaviour has to be copied to
        ' the others by hand.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection _
            .Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection _
            .ExtractDataOfSelectedItemOnly = False
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection _
            .Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection _
            .IsEndOfBranch = True
        ' Once the array below is allocated, a valid selection runs from 0 to 8, so -1 lies
        ' outside every slot.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection _
            .Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection _
            .CurrentlySelectedItemIndex = -1
        ' This label is the only text in the branch that names the command; none of the item
        ' switches below contains it.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection _
            .Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection _
            .ParentName = "Netsh DHCP Server Add OptionDef"

        ' Must run before the With blocks below, which write into slots 0 to 8 by index.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection _
            .Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection _
            .Item = New MyCommandItem(8) {}

        ' Each With block walks the full path again from the top-level entry. The trailing Item(n)
        ' must equal the .Index set inside, or an item's stored index and its array slot would
        ' disagree.
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection _
            .Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0)
            .Index = 0
            .DisplayName = "Target server"
            .InputControlType = InputControlTypeEnum.TextBox
            ' Same group 9 as Target server in the other add commands.
            .SharedValuesGroupIndex = 9
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 4
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection _
            .Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1)
            ' As in the other add commands, positions jump from 4 straight to 7, and the three
            ' required fields take 7, 8 and 9 in order.
            .Index = 1
            .DisplayName = "Option Code"
            .InputControlType = InputControlTypeEnum.TextBox
            .IsRequired = True
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection _
            .Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2)
            .Index = 2
            .DisplayName = "Option Name"
            .InputControlType = InputControlTypeEnum.TextBox
            .IsRequired = True
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 8
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection _
            .Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.Item(3)
            .Index = 3
            .DisplayName = "Option Data Type"
            ' Unlike the text fields around it, this required combo box sets neither AutoQuote nor
            ' a Switch of its own, so its text comes from the chosen entry's Switch.
            .InputControlType = InputControlTypeEnum.ComboBox
            .IsRequired = True

            ' Five entries, bounds 0 to 4, matching Count = 5. Each entry's display text equals
            ' its switch, so the chosen type name appears in the command as shown.
            .ComboBoxItems.Item = New MyComboBoxItemStruct(4) {}
            ' Choosing the fourth entry, index 3, selects Switch STRING. Any index of 5 or above
            ' would fall outside the bounds 0 to 4 allocated on the line before.
            .ComboBoxItems.Count = 5
            .ComboBoxItems.Item(0).DisplayName = "BYTE"
            .ComboBoxItems.Item(0).Switch = "BYTE"
            .ComboBoxItems.Item(1).DisplayName = "WORD"
            .ComboBoxItems.Item(1).Switch = "WORD"
            .ComboBoxItems.Item(2).DisplayName = "DWORD"
            .ComboBoxItems.Item(2).Switch = "DWORD"
            .ComboBoxItems.Item(3).DisplayName = "STRING"
            .ComboBoxItems.Item(3).Switch = "STRING"
            .ComboBoxItems.Item(4).DisplayName = "IPADDRESS"
            .ComboBoxItems.Item(4).Switch = "IPADDRESS"
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 9
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection _
            .Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.Item(4)
            ' Items 4 to 7 use the group 2 colour and are not required, unlike items 1 to 3 in
            ' group 1.
            .Index = 4
            .DisplayName = "Is Array"
            .Switch = "IsArray="
            .ConcatenateTextValueToPrevText = True
            .InputControlType = InputControlTypeEnum.ComboBox
            ' Two entries, bounds 0 to 1, matching Count = 2. The entry's Switch, 0 or 1, is the
            ' value for IsArray.
            .ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
            .ComboBoxItems.Count = 2
            .ComboBoxItems.Item(0).DisplayName = "Unary or non-arrayed"
            .ComboBoxItems.Item(0).Switch = "0"
            .ComboBoxItems.Item(1).DisplayName = "Arrayed"
            .ComboBoxItems.Item(1).Switch = "1"
            ' Here and in the next three blocks, SyntaxPosition and PermanentBgColor are assigned
            ' in different orders. Each is a separate property set, so their order inside a With
            ' has no effect.
            .SyntaxPosition = 10
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection _
            .Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5)
            .Index = 5
            .DisplayName = "Vendor Class"
            .Switch = "vendor="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            ' ConcatenateTextValueToPrevText is set only on the fields whose switch ends in =,
            ' here, on Is Array and on Option Comment.
            .ConcatenateTextValueToPrevText = True
            .SyntaxPosition = 11
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection _
            .Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6)
            .Index = 6
            .DisplayName = "Option Comment"
            .Switch = "comment="
            .InputControlType = InputControlTypeEnum.TextBox
            ' Like Vendor Class, the comment is auto-quoted.
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = 12
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection _
            .Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7)
            .Index = 7
            ' No switch, so this value is placed by its syntax position 13 alone.
            .DisplayName = "Option Type Default Value"
            ' It also leaves ConcatenateTextValueToPrevText unset, unlike the three group 2 fields
            ' before it.
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .SyntaxPosition = 13
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection _
            .Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8)
            ' Help keeps the last position, 14, and its own colour group.
            .Index = 8
            .DisplayName = "Help"
            .Switch = "/?"
            ' Help is the only item with no InputControlType assigned. It runs on a double-click
            ' instead of taking a value.
            .ExecuteOnDBLClick = True
            .IsHelpItem = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_ 
            .SyntaxPosition = 14
        End With
    End Function
End Module
