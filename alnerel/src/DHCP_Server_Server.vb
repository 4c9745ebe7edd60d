' Fills one node of the shared command tree with the ten netsh DHCP server subcommands. The node
' is reached from top-level item parentIndeX_, through its child 2, then that child's child 2. The
' child array is replaced first. Each slot then gets a display name, a command-line switch, a
' syntax position and an index equal to its slot number. Most slots then hand the same parent
' index to another builder. The two scope entries are instead flagged as leaves and call no
' builder here. All results are written in place into
' Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.
Option Strict Off
Option Explicit On


Module DHCP_Server_Server

    ''' <summary>
    ''' parentIndeX_ must be a valid index into the top-level tree. That item must already have a
    ''' child 2 with its own child 2, because every statement here walks the same
    ''' Item(parentIndeX_).Item(2).Item(2) path.
    ''' </summary>
    Public Function InitializeNetshDHCPServerServerData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        ' New MyCommandItem(9) {} has upper bound 9, giving ten slots, 0 to 9. It replaces the
        ' whole child array, so running this again discards the entries set before. It must come
        ' before every slot write below.
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item = New MyCommandItem(9) {} ' make size 10
        ' Count is held apart from the array and set by hand to match its ten slots. Adding or
        ' removing an entry means changing both the array bound above and this value.
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Count = 10
        ' This menu level sets ExtractDataOfSelectedItemOnly to True. The parameter collections
        ' built in the other files here set it to False and mark themselves IsEndOfBranch instead.
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.ExtractDataOfSelectedItemOnly = True
        ' -1 lies outside the slot range 0 to 9, so the level starts with no entry selected.
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        ' The parent label is set once on the collection and applies to all ten children, not per
        ' entry.
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.ParentName = "Netsh DHCP Server"

        ' Slot 0. In every block below, Index is kept equal to the slot number being written,
        ' running 0 through 9.
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).DisplayName = "Add"
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).Switch = "add"
        ' Add, like eight of the ten entries, uses syntax position 4.
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SyntaxPosition = 4
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).Index = 0
        ' The builder is called only after this slot's own fields are set. It receives the same
        ' parentIndeX_ rather than the slot itself.
        Call InitializeNetshDHCPServerServerAddData(parentIndeX_)

        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).DisplayName = "Delete"
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).Switch = "delete"
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SyntaxPosition = 4
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).Index = 1
        ' The Delete block follows the same order as Add: fields first, then the builder call with
        ' the parent index.
        Call InitializeNetshDHCPServerServerDeleteData(parentIndeX_)

        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).DisplayName = "Dump"
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).Switch = "dump"
        ' Dump is the only entry with SyntaxPosition 5; every other entry in this list uses 4.
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SyntaxPosition = 5
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).Index = 2
        ' The Dump builder is still called with the same parent index, even though its position
        ' value differs.
        Call InitializeNetshDHCPServerServerDumpData(parentIndeX_)

        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(3).DisplayName = "Export"
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(3).Switch = "export"
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(3).SyntaxPosition = 4
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(3).Index = 3
        Call InitializeNetshDHCPServerServerExportData(parentIndeX_)

        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(4).DisplayName = "Import"
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(4).Switch = "import"
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(4).SyntaxPosition = 4
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(4).Index = 4
        ' Export and Import share the same shape: position 4, an index matching the slot, then
        ' their own builder call.
        Call InitializeNetshDHCPServerServerImportData(parentIndeX_)

        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).DisplayName = "Initiate"
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).Switch = "initiate"
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SyntaxPosition = 4
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).Index = 5
        Call InitializeNetshDHCPServerServerInitiateData(parentIndeX_)

        ' This entry is shown as Multicast scope but written on the command line as the switch
        ' mscope.
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).DisplayName = "Multicast scope"
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).Switch = "mscope"
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SyntaxPosition = 4
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).Index = 6
        ' mscope and scope are the two entries flagged IsLeaf. Unlike the other eight, they call
        ' no builder, so this function gives their slots no further data.
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).IsLeaf = True

        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).DisplayName = "Scope"
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).Switch = "scope"
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SyntaxPosition = 4
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).Index = 7
        ' Scope repeats the mscope pattern: position 4, index 7 and the leaf flag, with no builder
        ' call.
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).IsLeaf = True

        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).DisplayName = "Set"
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).Switch = "set"
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SyntaxPosition = 4
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).Index = 8
        ' Set returns to the pattern of calling its own builder after its fields are filled.
        Call InitializeNetshDHCPServerServerSetData(parentIndeX_)

        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).DisplayName = "Show"
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).Switch = "show"
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SyntaxPosition = 4
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).Index = 9
        ' This call spells show in lowercase, unlike the other builder names. Visual Basic matches
        ' names case-insensitively, so it resolves the same way.
        Call InitializeNetshDHCPServerServershowData(parentIndeX_)

    End Function


End Module
