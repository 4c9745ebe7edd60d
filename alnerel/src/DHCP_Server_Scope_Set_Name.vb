''' <summary>
''' Builds the field list for the scope set name command in slot 1 under the same parent path used
''' by the Comment module, which fills slot 0. The function sizes the collection to four slots,
''' marks it as a leaf with nothing selected, and then stores target server, target scope, new name
''' and a help item. This layout mirrors the Comment module except that the third field is required
''' here.
''' </summary>
Module DHCP_Server_Scope_Set_Name
    ''' <summary>
    ''' All the work goes through the global tree. parentIndeX_ chooses the top-level entry, and the
    ''' rest of the path is fixed.
    ''' </summary>
    Public Function InitializeNetshDHCPServerScopeSetNameData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        ' Four matches ReDim Item(3) below, which gives indices 0 to 3. The two numbers must
        ' change together.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.Count = 4
        ' Without Preserve, any items already in this leaf are discarded before the slots are
        ' refilled.
        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3)
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        ' This is a leaf node, so no sub-collections are attached to the four items.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.IsEndOfBranch = True
        ' -1 is outside the 0 to 3 slot range, so nothing starts selected.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.ParentName = "Netsh DHCP Server Scope Set Name"
        Dim cmditm As MyCommandItem = Nothing
        cmditm = New MyCommandItem()
        cmditm.Index = 0
        cmditm.DisplayName = "Target server"
        cmditm.InputControlType = InputControlTypeEnum.TextBox
        ' The shared-values group index here matches the target server field of the sibling
        ' modules.
        cmditm.SharedValuesGroupIndex = NetcommandsShareValuesGroupNo.SVG_TARGET_SERVER
        cmditm.AutoQuote = True
        cmditm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' Positions go 4, 6, 9 for the input fields and 10 for help, in the same order as Index.
        cmditm.SyntaxPosition = 4
        'add it
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0) = cmditm
        ' Target scope is required and auto-quoted, with the same settings as in the Comment
        ' module.
        cmditm = New MyCommandItem() With {.Index = 1, .DisplayName = "Target scope", .SharedValuesGroupIndex = NetcommandsShareValuesGroupNo.SVG_TARGET_SCOPE, .InputControlType = InputControlTypeEnum.TextBox,
             .IsRequired = True, .AutoQuote = True, .PermanentBgColor = globalItemGroup_1_BackgroundColoR_, .SyntaxPosition = 6}
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1) = cmditm
        ' New Name is IsRequired, while the matching New Comment field in the Comment module is
        ' not.
        cmditm = New MyCommandItem() With {.Index = 2, .DisplayName = "New Name", .InputControlType = InputControlTypeEnum.TextBox,
             .IsRequired = True, .AutoQuote = True, .PermanentBgColor = globalItemGroup_1_BackgroundColoR_, .SyntaxPosition = 9}
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2) = cmditm
        'help
        cmditm = New MyCommandItem() With {.Index = 3, .DisplayName = "Help", .Switch = "/?", .ExecuteOnDBLClick = True, .PermanentBgColor = globalHelpItemBackgroundColoR_, .IsHelpItem = True, .SyntaxPosition = 10}
        ' Help keeps the highest Index (3) and SyntaxPosition (10), and uses the help color
        ' instead of group 1.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3) = cmditm
    End Function
End Module
