''' <summary>
''' Turns slot 0 of the DHCP server branch into a menu of four add subcommands: class, multicast
''' scope, option definition and scope. Each entry gets a display name, a switch word, a syntax
''' position and an index. A dedicated initializer is then called with the same parentIndeX_ to
''' build that entry's own item list deeper in the global tree. The array is recreated before any
''' entry is touched, and the entries are built strictly in index order.
''' </summary>
Module DHCP_Server_Server_Add

    Public Function InitializeNetshDHCPServerServerAddData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        ' Upper bound 3 gives slots 0 to 3, matching Count = 4 on the next line. The slots must
        ' exist before the per-entry assignments below write into them.
        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3)
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Count = 4

        ' This is True here, unlike the leaf forms, so only the chosen entry's data is taken. The
        ' value -1 on the next line means no entry is chosen yet.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.ExtractDataOfSelectedItemOnly = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.CurrentlySelectedItemIndex = -1

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).DisplayName = "Class"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).Switch = "Class"
        ' All four entries sit at SyntaxPosition 6, so whichever one is chosen takes the same
        ' spot. The Switch word is what tells them apart.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).Index = 0
        ' This is called after the entry's own fields are set. It receives only parentIndeX_ and
        ' reaches its part of the tree itself.
        DHCP_Server_Server_Add_Class.InitializeNetshDHCPServerServerAddClassData(parentIndeX_)

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).DisplayName = "Multicast scope"
        ' The multicast entry's switch is MScope, which differs from its display name.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).Switch = "MScope"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).Index = 1
        DHCP_Server_Server_Add_MScope_vb.InitializeNetshDHCPServerServerAddMScopeData(parentIndeX_)

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).DisplayName = "Option definition"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).Switch = "OptionDef"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).Index = 2
        ' Option definition follows the same pattern: fields first, then its initializer.
        DHCP_Server_Server_Add_OptionDef.InitializeNetshDHCPServerServerAddOptionDefinitionData(parentIndeX_)

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).DisplayName = "Scope"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).Switch = "Scope"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).Index = 3
        ' This is the last entry, so its initializer runs only after the other three have been
        ' built.
        DHCP_Server_Server_Add_Scope.InitializeNetshDHCPServerServerAddScopeData(parentIndeX_)

    End Function

End Module
