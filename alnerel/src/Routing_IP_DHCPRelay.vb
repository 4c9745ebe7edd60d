''' <summary>
''' Builds the top-level menu for the netsh routing ip dhcprelay context as a
''' MyCommandItemCollection of eight entries: add, delete, dump, install, set, show, uninstall and
''' help. The add, delete, set and show entries call their matching Initialize...Data functions
''' while this collection is being built, so building this menu also builds those four subtrees.
''' Dump, install, uninstall and help get no child collection here and are flagged to run on
''' double-click.
''' </summary>
Module Routing_IP_DHCPRelay

    Function InitializeNetshRoutingIPDHCPRelayData() As MyCommandItemCollection
        ' The function name serves as the return variable, so every member set inside this With
        ' block ends up in the returned collection.
        With InitializeNetshRoutingIPDHCPRelayData
            '      netsh routing ip dhcprelay add ...
            '      netsh routing ip dhcprelay delete ...
            '      netsh routing ip dhcprelay dump
            '      netsh routing ip dhcprelay install
            '      netsh routing ip dhcprelay set ...
            '      netsh routing ip dhcprelay show ...
            '      netsh routing ip dhcprelay uninstall


            ReDim .Item(7)
            ' ReDim .Item(7) creates indices 0 through 7, which is eight slots, so Count must be
            ' 8; change both together when adding or removing an entry.
            .Count = 8
            .ExtractDataOfSelectedItemOnly = True
            ' -1 lies outside the valid range 0 to Count-1, so no entry starts out selected.
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh Routing IP DHCPRelay"

            .Item(0).DisplayName = "Add"
            .Item(0).FullName = "Add Configuration Entry"
            .Item(0).Switch = "add"
            ' SyntaxPosition 5 is the place of add in netsh routing ip dhcprelay add, counting
            ' netsh as 1.
            .Item(0).SyntaxPosition = 5
            ' Index repeats the array slot; keep the two equal if entries are reordered.
            .Item(0).Index = 0
            .Item(0).SubCommandsCollection = InitializeNetshRoutingIPDHCPRelayAddData()

            .Item(1).DisplayName = "Delete"
            .Item(1).FullName = "Delete Configuration Entry"
            .Item(1).Switch = "delete"
            .Item(1).SyntaxPosition = 5
            .Item(1).Index = 1
            .Item(1).SubCommandsCollection = InitializeNetshRoutingIPDHCPRelayDeleteData()

            .Item(2).DisplayName = "Dump"
            .Item(2).FullName = "Display Configuration Script"
            .Item(2).Switch = "dump"
            .Item(2).SyntaxPosition = 5
            .Item(2).Index = 2
            .Item(2).ExecuteOnDBLClick = True

            .Item(3).DisplayName = "Install"
            .Item(3).FullName = "Install the Routing Protocol Under IP"
            .Item(3).Switch = "install"
            .Item(3).SyntaxPosition = 5
            .Item(3).Index = 3
            .Item(3).IsLeaf = True
            .Item(3).ExecuteOnDBLClick = True
            '      netsh routing ip dhcprelay install

            .Item(4).DisplayName = "Set"
            .Item(4).FullName = "Set Configuration Entry"
            .Item(4).Switch = "set"
            .Item(4).SyntaxPosition = 5
            .Item(4).Index = 4
            .Item(4).SubCommandsCollection = InitializeNetshRoutingIPDHCPRelaySetData()

            .Item(5).DisplayName = "Show"
            .Item(5).FullName = "Show Configuration Information"
            .Item(5).Switch = "show"
            .Item(5).SyntaxPosition = 5
            .Item(5).Index = 5
            .Item(5).SubCommandsCollection = InitializeNetshRoutingIPDHCPRelayShowData()

            .Item(6).DisplayName = "Uninstall"
            .Item(6).FullName = "Remove the Routing Protocol Under IP"
            .Item(6).Switch = "uninstall"
            .Item(6).SyntaxPosition = 5
            .Item(6).Index = 6
            .Item(6).IsLeaf = True
            .Item(6).ExecuteOnDBLClick = True
            '      netsh routing ip dhcprelay uninstall

            .Item(7).DisplayName = "Help"
            ' The menu-level help switch is a bare ?, as in the syntax comment, not the /? used in
            ' the parameter lists.
            .Item(7).Switch = "?"
            .Item(7).SyntaxPosition = 6
            .Item(7).Index = 7
            .Item(7).ExecuteOnDBLClick = True
            '      netsh routing ip dhcprelay ?

        End With
    End Function
End Module
