''' <summary>
''' Builds the choice list for a TCP delete command. It holds five alternative entries: Help first,
''' then four table types, each with its switch word. Every entry except Help also carries a nested
''' collection built by another module's initializer. All five share syntax position 5. The
''' collection extracts data of the selected item only and starts with no selection (-1). The nested
''' collections are built while this one is built, so each call constructs the whole subtree below
''' it.
''' </summary>
Module Interface_TCP_Delete
    Public Function InitializeNetshInterfaceTCPDeleteData() As MyCommandItemCollection
        Dim InterfaceTcpDeleteData As New MyCommandItemCollection
        InterfaceTcpDeleteData.ExtractDataOfSelectedItemOnly = True
        InterfaceTcpDeleteData.CurrentlySelectedItemIndex = -1

        ' ItemIndex starts at -1 so the first "+= 1" gives slot 0. Each block then grows the
        ' array, fills the slot and stores its own Index, so Index always equals the array slot.
        Dim ItemIndex As Integer = -1
        Dim SyntaxPosition As Integer = 5

        ItemIndex += 1
        ' ReDim Preserve adds one slot and keeps the entries already filled. A new block must grow
        ' the array before it writes to the new slot, or the write falls outside the array.
        ReDim Preserve InterfaceTcpDeleteData.Item(ItemIndex)
        InterfaceTcpDeleteData.Item(ItemIndex).DisplayName = "Help"
        InterfaceTcpDeleteData.Item(ItemIndex).SyntaxPosition = SyntaxPosition
        InterfaceTcpDeleteData.Item(ItemIndex).Switch = "?"
        InterfaceTcpDeleteData.Item(ItemIndex).Index = ItemIndex
        ' Help is the only entry here with no nested collection, and the only one set to run on
        ' double click.
        InterfaceTcpDeleteData.Item(ItemIndex).ExecuteOnDBLClick = True

        ItemIndex += 1
        ReDim Preserve InterfaceTcpDeleteData.Item(ItemIndex)
        InterfaceTcpDeleteData.Item(ItemIndex).DisplayName = "Chimney app"
        InterfaceTcpDeleteData.Item(ItemIndex).FullName = "Chimney Application"
        InterfaceTcpDeleteData.Item(ItemIndex).SyntaxPosition = SyntaxPosition
        InterfaceTcpDeleteData.Item(ItemIndex).Switch = "chimneyapplication"
        InterfaceTcpDeleteData.Item(ItemIndex).Index = ItemIndex
        ' The nested collection is built now by calling its initializer, not when the entry is
        ' later chosen.
        InterfaceTcpDeleteData.Item(ItemIndex).SubCommandsCollection = Interface_TCP_Delete_ChimneyApp.InitializeNetshInterfaceTCPDeleteChimneyAppData

        ItemIndex += 1
        ReDim Preserve InterfaceTcpDeleteData.Item(ItemIndex)
        InterfaceTcpDeleteData.Item(ItemIndex).DisplayName = "Chimney port"
        InterfaceTcpDeleteData.Item(ItemIndex).SyntaxPosition = SyntaxPosition
        InterfaceTcpDeleteData.Item(ItemIndex).Switch = "chimneyport"
        InterfaceTcpDeleteData.Item(ItemIndex).Index = ItemIndex
        InterfaceTcpDeleteData.Item(ItemIndex).SubCommandsCollection = Interface_TCP_Delete_ChimneyPort.InitializeNetshInterfaceTCPDeleteChimneyPortData

        ItemIndex += 1
        ReDim Preserve InterfaceTcpDeleteData.Item(ItemIndex)
        InterfaceTcpDeleteData.Item(ItemIndex).DisplayName = "suppl port"
        InterfaceTcpDeleteData.Item(ItemIndex).FullName = "Supplemental port"
        InterfaceTcpDeleteData.Item(ItemIndex).Description = "Delete a port entry from the TCP supplemental filter table"
        InterfaceTcpDeleteData.Item(ItemIndex).SyntaxPosition = SyntaxPosition
        InterfaceTcpDeleteData.Item(ItemIndex).Switch = "supplementalport"
        InterfaceTcpDeleteData.Item(ItemIndex).Index = ItemIndex
        InterfaceTcpDeleteData.Item(ItemIndex).SubCommandsCollection = Interface_TCP_Add_SupplementalPort.InitializeNetshInterfaceTCPAddSupplementalPortData

        ItemIndex += 1
        ReDim Preserve InterfaceTcpDeleteData.Item(ItemIndex)
        InterfaceTcpDeleteData.Item(ItemIndex).DisplayName = "suppl subnet"
        InterfaceTcpDeleteData.Item(ItemIndex).FullName = "Supplemental subnet"
        InterfaceTcpDeleteData.Item(ItemIndex).Description = "Delete TCP template filter for a destination subnet"
        InterfaceTcpDeleteData.Item(ItemIndex).SyntaxPosition = SyntaxPosition
        InterfaceTcpDeleteData.Item(ItemIndex).Switch = "supplementalsubnet"
        InterfaceTcpDeleteData.Item(ItemIndex).Index = ItemIndex
        InterfaceTcpDeleteData.Item(ItemIndex).SubCommandsCollection = Interface_TCP_Delete_SupplementalSubnet.InitializeNetshInterfaceTCPDeleteSupplementalSubnetData

        ' Count is the last slot plus one: slots 0 to 4 are filled, so Count is 5. It is set by
        ' hand, so it must be changed if a block is added or removed.
        InterfaceTcpDeleteData.Count = ItemIndex + 1
        Return InterfaceTcpDeleteData
    End Function

End Module
