''' <summary>
''' Builds the leaf list for the exclude range choice, the slot 0 child filled by
''' DHCP_Server_Scope_Add, at the same path in NetCommandsVirtualListviewTrEE_. It sets the list's
''' count and array size, its flags and its parent name, then places four text inputs and a closing
''' help entry. It runs from InitializeNetshDHCPServerScopeAddData after that child's own fields are
''' set, and writes nothing outside the child's SubCommandsCollection.
''' </summary>
Module DHCP_Server_Scope_Add_ExcludeRange

    Public Function InitializeNetshDHCPServerScopeAddExcludeRangeData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        '############################
        'Exclude range

        'init collection
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Count = 5
        ' Upper bound 4 yields five slots, 0 to 4, matching the Count of 5 set just before; each
        ' registered item's Index below equals its slot number.
        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4)
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False '!!!target server are all the times included!!!
        ' This list is flagged as an end of branch, as are the iprange and reservedip lists, while
        ' the three-way parent list is not given that flag.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.IsEndOfBranch = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        ' Apart from the list size, the ParentName text is the only value in this setup block that
        ' differs from the matching blocks in the other two leaf modules.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.ParentName = "Netsh DHCP Server Scope Add ExcludeRange"

        'register items
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0) = New MyCommandItem With {.Index = 0, .DisplayName = "Target server", .InputControlType = InputControlTypeEnum.TextBox, .SharedValuesGroupIndex = 9, .AutoQuote = True, .PermanentBgColor = globalItemGroup_1_BackgroundColoR_, .SyntaxPosition = 4}
        ' Target server and target scope reuse SharedValuesGroupIndex 9 and 76 in all three leaf
        ' lists; only the scope, not the server, is marked IsRequired.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1) = New MyCommandItem With {.Index = 1, .DisplayName = "Target scope", .SharedValuesGroupIndex = 76, .InputControlType = InputControlTypeEnum.TextBox, .IsRequired = True, .AutoQuote = True, .PermanentBgColor = globalItemGroup_1_BackgroundColoR_, .SyntaxPosition = 6}
        ' Start and end address take SyntaxPosition 9 and 10, just after the parent switch at 8,
        ' and both are required.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2) = New MyCommandItem With {.Index = 2, .DisplayName = "Start IP Address", .InputControlType = InputControlTypeEnum.TextBox, .IsRequired = True, .AutoQuote = True, .PermanentBgColor = globalItemGroup_1_BackgroundColoR_, .SyntaxPosition = 9}
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3) = New MyCommandItem With {.Index = 3, .DisplayName = "End IP Address", .InputControlType = InputControlTypeEnum.TextBox, .IsRequired = True, .AutoQuote = True, .PermanentBgColor = globalItemGroup_1_BackgroundColoR_, .SyntaxPosition = 10}
        ' The help entry sits in the last slot with the highest SyntaxPosition, 11, and carries
        ' the "/?" switch and ExecuteOnDBLClick instead of an InputControlType like the input
        ' items.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4) = New MyCommandItem With {.Index = 4, .DisplayName = "Help", .Switch = "/?", .ExecuteOnDBLClick = True, .PermanentBgColor = globalHelpItemBackgroundColoR_, .IsHelpItem = True, .SyntaxPosition = 11}

    End Function

End Module
