''' <summary>
''' Builds the field list for the scope set option value command in slot 2 of the parent path shared
''' with the Comment and Name modules. The function sizes the leaf to eight slots and sets the same
''' header flags. It then stores target server, target scope and option code, a combo box of five
''' data types, user and vendor class names, the option value and a help item. Fields up to the data
''' type use the group 1 color, and the class names and value use group 2. ReservedOptionValue
''' repeats this layout with one extra field.
''' </summary>
Module DHCP_Server_Scope_Set_OptionValue
    ''' <summary>
    ''' parentIndeX_ selects the top-level tree entry. Sub-path 2, 2, 7, 4, 2 is fixed.
    ''' </summary>
    Public Function InitializeNetshDHCPServerScopeSetOptionValueData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        ' Eight matches ReDim Item(7) on the next line, which gives slots 0 to 7. Inserting a
        ' field means raising both and shifting every later Index.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.Count = 8
        ' ReDim drops any previous contents of this leaf, so the function always rebuilds all
        ' eight items.
        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7)
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        ' Leaf node: the eight items carry no sub-collections of their own.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.IsEndOfBranch = True
        ' -1 is below the slot range 0 to 7, so nothing is selected initially.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.ParentName = "Netsh DHCP Server Scope Set OptionValue"
        Dim cmditm As MyCommandItem = Nothing
        cmditm = New MyCommandItem()
        cmditm.Index = 0
        cmditm.DisplayName = "Target server"
        cmditm.InputControlType = InputControlTypeEnum.TextBox
        ' The group index is shared with the target server field of the three sibling modules.
        cmditm.SharedValuesGroupIndex = NetcommandsShareValuesGroupNo.SVG_TARGET_SERVER
        cmditm.AutoQuote = True
        cmditm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' Target server gets SyntaxPosition 4. Target scope and option code follow at 6 and 9,
        ' leaving 5, 7 and 8 unused.
        cmditm.SyntaxPosition = 4
        'add it
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0) = cmditm
        cmditm = New MyCommandItem() With {.Index = 1, .DisplayName = "Target scope", .SharedValuesGroupIndex = NetcommandsShareValuesGroupNo.SVG_TARGET_SCOPE, .InputControlType = InputControlTypeEnum.TextBox,
             .IsRequired = True, .AutoQuote = True, .PermanentBgColor = globalItemGroup_1_BackgroundColoR_, .SyntaxPosition = 6}
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1) = cmditm
        ' Option Code is required and auto-quoted. It is entered as free text, not chosen from a
        ' list.
        cmditm = New MyCommandItem() With {.Index = 2, .DisplayName = "Option Code", .InputControlType = InputControlTypeEnum.TextBox,
             .IsRequired = True, .AutoQuote = True, .PermanentBgColor = globalItemGroup_1_BackgroundColoR_, .SyntaxPosition = 9}
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2) = cmditm
        ' Option Data Type is the only ComboBox here and has no AutoQuote. Its color and
        ' SyntaxPosition are set only after the choices are filled.
        cmditm = New MyCommandItem() With {.Index = 3, .DisplayName = "Option Data Type", .InputControlType = InputControlTypeEnum.ComboBox,
            .IsRequired = True}
        ' ReDim Item(4) gives five choices, 0 to 4, and Count = 5 on the next line must agree with
        ' it.
        ReDim cmditm.ComboBoxItems.Item(4)
        cmditm.ComboBoxItems.Count = 5
        ' Each choice uses the same text for DisplayName and Switch, so the label shown and the
        ' switch value stay identical unless one is edited alone.
        cmditm.ComboBoxItems.Item(0).DisplayName = "BYTE"
        cmditm.ComboBoxItems.Item(0).Switch = "BYTE"

        cmditm.ComboBoxItems.Item(1).DisplayName = "WORD"
        cmditm.ComboBoxItems.Item(1).Switch = "WORD"

        cmditm.ComboBoxItems.Item(2).DisplayName = "DWORD"
        cmditm.ComboBoxItems.Item(2).Switch = "DWORD"

        cmditm.ComboBoxItems.Item(3).DisplayName = "STRING"
        cmditm.ComboBoxItems.Item(3).Switch = "STRING"
        cmditm.ComboBoxItems.Item(4).DisplayName = "IPADDRESS"
        cmditm.ComboBoxItems.Item(4).Switch = "IPADDRESS"

        cmditm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' Position 10 follows option code's 9, and from here the positions run 10 to 14 without
        ' gaps.
        cmditm.SyntaxPosition = 10
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.Item(3) = cmditm
        ' User and vendor class names are the two fields whose Switch ends in "=" and which set
        ' ConcatenateTextValueToPrevText. They are also not IsRequired, and they open the group 2
        ' color block.
        cmditm = New MyCommandItem() With {.Index = 4, .DisplayName = "User Class Name", .Switch = "user=", .InputControlType = InputControlTypeEnum.TextBox,
             .ConcatenateTextValueToPrevText = True, .AutoQuote = True, .SyntaxPosition = 11, .PermanentBgColor = globalItemGroup_2_BackgroundColoR_}
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.Item(4) = cmditm
        ' The vendor class field has the same flags as the user class field, one Index and one
        ' SyntaxPosition higher.
        cmditm = New MyCommandItem() With {.Index = 5, .DisplayName = "Vendor Class Name", .Switch = "vendor=", .InputControlType = InputControlTypeEnum.TextBox,
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_, .ConcatenateTextValueToPrevText = True,
             .AutoQuote = True, .SyntaxPosition = 12}
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5) = cmditm
        ' Option Value is required and auto-quoted and has no Switch, yet it shares the group 2
        ' color with the class-name fields.
        cmditm = New MyCommandItem() With {.Index = 6, .DisplayName = "Option Value", .InputControlType = InputControlTypeEnum.TextBox,
             .AutoQuote = True, .IsRequired = True, .SyntaxPosition = 13,
             .PermanentBgColor = globalItemGroup_2_BackgroundColoR_}
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6) = cmditm
        'help
        cmditm = New MyCommandItem() With {.Index = 7, .DisplayName = "Help", .Switch = "/?", .ExecuteOnDBLClick = True, .IsHelpItem = True,
            .PermanentBgColor = globalHelpItemBackgroundColoR_, .SyntaxPosition = 14}
        ' Help fills the last slot, 7, with the highest SyntaxPosition, 14, and its Index matches
        ' that slot as for every item above.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7) = cmditm
    End Function
End Module
