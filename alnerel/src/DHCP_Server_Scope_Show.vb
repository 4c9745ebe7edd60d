''' <summary>
''' Fills the Show node, slot 5 of the scope branch in the shared NetCommandsVirtualListviewTrEE_
''' tree, with nine child commands. The node's child array is re-created first, then each child gets
''' display text, a switch token, a syntax position and an index. Clients, Clients V5, Option value
''' and Rsv opt value are branches; their deeper levels come from their own initializers, each
''' called with parentIndeX_. Exclude range, IP range, Reserved IP, Scope and State are marked as
''' leaves and take their sub-collection from a no-argument initializer's return value. The scope
''' initializer must already have sized the array holding slot 5.
''' </summary>
Module DHCP_Server_Scope_Show
    ''' <summary>
    ''' parentIndeX_ is the same top-level entry index that the scope initializer received. The path
    ''' Item(2), Item(2), Item(7), Item(5) beneath it is fixed, so it must already exist.
    ''' </summary>
    Public Function InitializeNetshDHCPServerScopeShowData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        With NetCommandsVirtualListviewTrEE_
            ' ReDim without Preserve creates nine slots, 0 to 8, and drops whatever was beneath
            ' this node before. Running the method again therefore rebuilds the Show subtree from
            ' empty rather than adding to it.
            ReDim .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(8)
            ' Count must match the array length: upper bound 8 plus one is 9. Adding a child means
            ' raising the ReDim bound and this value, and giving the new item the next Index, all
            ' together.
            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Count = 9
            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.ExtractDataOfSelectedItemOnly = True
            ' Starts at -1, below the valid child indices 0 to 8.
            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.CurrentlySelectedItemIndex = -1
            ' The label extends the scope level's "Netsh DHCP Server Scope" by "Show", one level
            ' deeper in the tree.
            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.ParentName = "Netsh DHCP Server Scope Show"
            '=====================================================================

            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).DisplayName = "Clients"
            ' SyntaxPosition is 8 for all nine children, one more than the 7 given to the Show
            ' node and its siblings.
            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).Switch = "clients"
            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SyntaxPosition = 8
            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).Index = 0
            ' Branch child: IsLeaf is not set. Its subtree is built by its own initializer, which
            ' receives parentIndeX_ and whose return value is not used.
            DHCP_Server_Scope_Show_Clients.InitializeNetshDHCPServerScopeShowClientsData(parentIndeX_)

            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).DisplayName = "Clients V5"
            ' The switch is the display name lowercased with the space removed, so "Clients V5"
            ' becomes "clientsv5".
            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).Switch = "clientsv5"
            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SyntaxPosition = 8
            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).Index = 1
            DHCP_Server_Scope_Show_ClientsV5.InitializeNetshDHCPServerScopeShowClientsV5Data(parentIndeX_)

            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).DisplayName = "Exclude range"
            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).Switch = "excluderange"
            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SyntaxPosition = 8
            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).Index = 2
            ' Leaf children set IsLeaf and then take SubCommandsCollection straight from an
            ' initializer's return value. The branch children instead call initializers whose
            ' return value is discarded.
            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).IsLeaf = True
            ' The same no-argument initializer supplies the collection for all five leaves in this
            ' node, slots 2, 3, 5, 7 and 8. It is called once per leaf, so each assignment takes
            ' the result of a separate call.
            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection = DHCP_Server_MScope_Show_ExcludeRange.InitializeNetshDHCPServerMScopeShowExcludeRangeData()

            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).DisplayName = "IP range"
            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).Switch = "iprange"
            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SyntaxPosition = 8
            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).Index = 3
            ' Same leaf pattern as Exclude range: IsLeaf first, then the collection from the same
            ' initializer.
            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).IsLeaf = True
            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection = DHCP_Server_MScope_Show_ExcludeRange.InitializeNetshDHCPServerMScopeShowExcludeRangeData()

            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(4).DisplayName = "Option value"
            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(4).Switch = "optionvalue"
            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(4).SyntaxPosition = 8
            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(4).Index = 4
            ' Branch child like Clients: its subtree comes from its own initializer, called with
            ' parentIndeX_.
            DHCP_Server_Scope_Show_OptionValue.InitializeNetshDHCPServerScopeShowOptionValueData(parentIndeX_)

            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(5).DisplayName = "Reserved IP"
            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(5).Switch = "reservedip"
            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(5).SyntaxPosition = 8
            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(5).Index = 5
            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(5).IsLeaf = True
            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(5).SubCommandsCollection = DHCP_Server_MScope_Show_ExcludeRange.InitializeNetshDHCPServerMScopeShowExcludeRangeData()

            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(6).DisplayName = "Rsv opt value"
            ' Only this child sets FullName, which holds the spelled-out form of the shortened
            ' DisplayName "Rsv opt value". Its Switch "reservedoptionvalue" follows the full form,
            ' not the display text.
            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(6).FullName = "Reserved Option Value"
            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(6).Switch = "reservedoptionvalue"
            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(6).SyntaxPosition = 8
            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(6).Index = 6
            ' Last branch child in this node whose deeper levels come from an initializer called
            ' with parentIndeX_.
            DHCP_Server_Scope_Show_ReservedOptionValue.InitializeNetshDHCPServerScopeShowReservedOptionValueData(parentIndeX_)

            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(7).DisplayName = "Scope"
            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(7).Switch = "scope"
            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(7).SyntaxPosition = 8
            ' Index must equal the slot number: here 7, one below the final slot 8.
            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(7).Index = 7
            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(7).IsLeaf = True
            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(7).SubCommandsCollection = DHCP_Server_MScope_Show_ExcludeRange.InitializeNetshDHCPServerMScopeShowExcludeRangeData()

            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(8).DisplayName = "State"
            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(8).Switch = "state"
            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(8).SyntaxPosition = 8
            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(8).Index = 8
            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(8).IsLeaf = True
            ' Slot 8 is the upper bound set by the ReDim. A tenth child would need that bound and
            ' Count raised first, or a write to slot 9 would fall outside the array.
            .Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(5).SubCommandsCollection.Item(8).SubCommandsCollection = DHCP_Server_MScope_Show_ExcludeRange.InitializeNetshDHCPServerMScopeShowExcludeRangeData()
        End With
    End Function
End Module
