''' <summary>
''' Builds the parameter list for the Netsh DHCP Server Add Class command in the global
''' NetCommandsVirtualListviewTrEE_ tree. The target node is reached from parentIndeX_ through
''' sub-command indexes 2, 2, 0 and 0. The node's collection settings are written first. A new
''' seven-slot item array is then created, and each slot is filled in its own With block with a
''' display name, input control type, flags, optional switch text and a SyntaxPosition. The sibling
''' node at index 1 on the same path is set up by the MScope initializer.
''' </summary>
Module DHCP_Server_Server_Add_Class
    Public Function InitializeNetshDHCPServerServerAddClassData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        ' Count must equal the size of the array created below. New MyCommandItem(6) has upper
        ' bound 6, so slots 0 to 6 hold seven items.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection _
            .Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Count = 7

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection _
            .Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection _
            .ExtractDataOfSelectedItemOnly = False
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection _
            .Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection _
            .IsEndOfBranch = True
        ' -1 lies outside the 0 to 6 range of item indexes, so the node starts with no item
        ' selected.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection _
            .Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection _
            .CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection _
            .Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection _
            .ParentName = "Netsh DHCP Server Add Class"

        ' This replaces any array already at this node. It must run before the With blocks below,
        ' which all write into the new array.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection _
            .Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection _
            .Item = New MyCommandItem(6) {}

        ' Each item's Index equals its slot in the array. SyntaxPosition rises with the slot: 4,
        ' then 7 to 12, leaving 5 and 6 unused by this node.
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection _
            .Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0)
            .Index = 0
            .DisplayName = "Target server"
            .InputControlType = InputControlTypeEnum.TextBox
            ' The Target server item of the MScope node uses the same group, 9.
            .SharedValuesGroupIndex = 9
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 4
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection _
            .Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1)
            .Index = 1
            .DisplayName = "Class Name"
            .InputControlType = InputControlTypeEnum.TextBox
            ' Only Class Name, Class Comment and Data are marked IsRequired here; Target server,
            ' Class Type, the checkbox and Help are not.
            .IsRequired = True
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection _
            .Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2)
            .Index = 2
            .DisplayName = "Class Comment"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .IsRequired = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 8
        End With
        
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection _
            .Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3)
            .Index = 3
            .DisplayName = "Data"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .IsRequired = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 9
        End With
        
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection _
            .Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4)
            .Index = 4
            .DisplayName = "Class Type"
            ' The combo entries below carry their own Switch values, 0 and 1, alongside this
            ' item's IsVendor switch text.
            .Switch = "IsVendor"
            .InputControlType = InputControlTypeEnum.ComboBox

            ' Upper bound 1 gives two entries, which matches the Count of 2 set on the next line.
            .ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
            .ComboBoxItems.Count = 2
            .ComboBoxItems.Item(0).DisplayName = "User Class"
            .ComboBoxItems.Item(0).Switch = "0"
            .ComboBoxItems.Item(1).DisplayName = "Vendor Class"
            .ComboBoxItems.Item(1).Switch = "1"

            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 10
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection _
            .Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5)
            .Index = 5
            .DisplayName = "Binary Data Format"
            ' This switch text holds two words separated by a space, IsBinary and B, and the
            ' CheckBox control has no combo entries.
            .Switch = "IsBinary B"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 11
        End With


        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection _
            .Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(6)
            ' Help takes the last slot and the highest SyntaxPosition, 12. It uses the help
            ' background color instead of the group-1 color shared by the other six items.
            .Index = 6
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .IsHelpItem = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .SyntaxPosition = 12
        End With
    End Function
End Module
