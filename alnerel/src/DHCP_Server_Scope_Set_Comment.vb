''' <summary>
''' Builds the field list for the scope set comment command in the leaf collection reached from
''' Item(parentIndeX_) through SubCommandsCollection slots 2, 2, 7, 4 and then 0. The function first
''' sizes and flags that collection, then stores one MyCommandItem per slot: target server, target
''' scope, new comment and a help item. Its sibling modules for Name, OptionValue and
''' ReservedOptionValue fill slots 1, 2 and 3 under the same parent with the same header steps.
''' Every node along this path must already exist before the call.
''' </summary>
Module DHCP_Server_Scope_Set_Comment
    ''' <summary>
    ''' parentIndeX_ picks the top-level entry of NetCommandsVirtualListviewTrEE_. Every later step
    ''' writes under that entry's fixed sub-path, so a wrong index fills another command's tree.
    ''' </summary>
    Public Function InitializeNetshDHCPServerScopeSetCommentData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        ' Count must equal the slot count. ReDim Item(3) on the next line gives upper bound 3,
        ' which is four slots from 0 to 3. Adding a field means raising both numbers together.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Count = 4
        ' ReDim without Preserve replaces the slot array and drops anything stored there before,
        ' so each call rebuilds the whole leaf.
        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3)
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        ' IsEndOfBranch marks this collection as a leaf. None of its items gets a
        ' SubCommandsCollection filled below it here.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.IsEndOfBranch = True
        ' -1 lies below every valid slot index (0 to 3), so no field starts out selected.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.ParentName = "Netsh DHCP Server Scope Set Comment"
        Dim cmditm As MyCommandItem = Nothing
        cmditm = New MyCommandItem()
        cmditm.Index = 0
        cmditm.DisplayName = "Target server"
        cmditm.InputControlType = InputControlTypeEnum.TextBox
        ' The same SVG_TARGET_SERVER and SVG_TARGET_SCOPE group indices are set on the matching
        ' fields in all four sibling modules.
        cmditm.SharedValuesGroupIndex = NetcommandsShareValuesGroupNo.SVG_TARGET_SERVER
        cmditm.AutoQuote = True
        cmditm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' SyntaxPosition rises in the same order as Index: 4, 6, 9, then 10 for help. The numbers
        ' 5, 7 and 8 are skipped.
        cmditm.SyntaxPosition = 4
        'add it
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0) = cmditm
        ' Of the input fields here, only target scope is IsRequired. Target server stays optional.
        cmditm = New MyCommandItem() With {.Index = 1, .DisplayName = "Target scope", .SharedValuesGroupIndex = NetcommandsShareValuesGroupNo.SVG_TARGET_SCOPE, .InputControlType = InputControlTypeEnum.TextBox,
             .IsRequired = True, .AutoQuote = True, .PermanentBgColor = globalItemGroup_1_BackgroundColoR_, .SyntaxPosition = 6}
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1) = cmditm
        ' Unlike New Name in the Name module, New Comment is not marked IsRequired.
        cmditm = New MyCommandItem() With {.Index = 2, .DisplayName = "New Comment", .InputControlType = InputControlTypeEnum.TextBox,
             .AutoQuote = True, .PermanentBgColor = globalItemGroup_1_BackgroundColoR_, .SyntaxPosition = 9}
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2) = cmditm
        'help
        cmditm = New MyCommandItem() With {.Index = 3, .DisplayName = "Help", .Switch = "/?", .ExecuteOnDBLClick = True, .PermanentBgColor = globalHelpItemBackgroundColoR_, .IsHelpItem = True, .SyntaxPosition = 10}
        ' Help takes the last slot with Switch "/?" and the help background color rather than
        ' group 1. Its Index 3 matches its slot, as each Index in this function matches the slot
        ' it is stored in.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3) = cmditm
    End Function
End Module
