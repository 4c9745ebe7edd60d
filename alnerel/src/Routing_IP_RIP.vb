''' <summary>
''' Builds the command menu offered under Netsh Routing IP Rip and returns it as a filled
''' MyCommandItemCollection of eight entries. Add, Delete, Dump, Set and Show each get a sub-level
''' from their own Initialize function. Install and Uninstall are marked as leaves, and the last
''' entry is Help. The function fills the collection slot by slot, keeps no module-level state, and
''' hands the result back through its own name.
''' </summary>
Module Routing_IP_RIP

    Function InitializeNetshRoutingIPRIPData() As MyCommandItemCollection
        Dim NetshRoutingIPRIP As MyCommandItemCollection
        ' ReDim takes an upper bound, so Item(7) gives eight slots, 0 through 7, which matches
        ' Count = 8; change both together when adding or removing an entry.
        ReDim NetshRoutingIPRIP.Item(7)
        NetshRoutingIPRIP.Count = 8
        ' Every menu level in this document sets this True, and every parameter list sets it
        ' False.
        NetshRoutingIPRIP.ExtractDataOfSelectedItemOnly = True
        ' -1 lies outside slots 0..7, so no entry starts out selected.
        NetshRoutingIPRIP.CurrentlySelectedItemIndex = -1
        NetshRoutingIPRIP.ParentName = "Netsh Routing IP Rip"

        NetshRoutingIPRIP.Item(0).DisplayName = "Add"
        NetshRoutingIPRIP.Item(0).FullName = "Add Configuration Entry"
        NetshRoutingIPRIP.Item(0).Switch = "add"
        ' All command entries at this level share SyntaxPosition 5, and only Help uses 6.
        NetshRoutingIPRIP.Item(0).SyntaxPosition = 5
        NetshRoutingIPRIP.Item(0).Index = 0
        ' Calling the sub-level builder here means the Add branch is built before this function
        ' returns, not when the entry is first opened.
        NetshRoutingIPRIP.Item(0).SubCommandsCollection = InitializeNetshRoutingIPRIPAddData()

        NetshRoutingIPRIP.Item(1).DisplayName = "Delete"
        NetshRoutingIPRIP.Item(1).FullName = "Delete Configuration Entry"
        NetshRoutingIPRIP.Item(1).Switch = "delete"
        NetshRoutingIPRIP.Item(1).SyntaxPosition = 5
        NetshRoutingIPRIP.Item(1).Index = 1
        NetshRoutingIPRIP.Item(1).SubCommandsCollection = InitializeNetshRoutingIPRIPDeleteData()

        NetshRoutingIPRIP.Item(2).DisplayName = "Dump"
        NetshRoutingIPRIP.Item(2).FullName = "Display Configuration Script"
        NetshRoutingIPRIP.Item(2).Switch = "dump"
        NetshRoutingIPRIP.Item(2).SyntaxPosition = 5
        NetshRoutingIPRIP.Item(2).Index = 2
        ' Dump both runs on double click and carries a sub-level, while Install and Uninstall run
        ' on double click with no sub-level.
        NetshRoutingIPRIP.Item(2).ExecuteOnDBLClick = True
        NetshRoutingIPRIP.Item(2).SubCommandsCollection = InitializeNetshRoutingIPRIPDumpData()

        NetshRoutingIPRIP.Item(3).DisplayName = "Install"
        NetshRoutingIPRIP.Item(3).FullName = "Install the Routing Protocol Under IP"
        NetshRoutingIPRIP.Item(3).Switch = "install"
        NetshRoutingIPRIP.Item(3).SyntaxPosition = 5
        NetshRoutingIPRIP.Item(3).Index = 3
        NetshRoutingIPRIP.Item(3).ExecuteOnDBLClick = True
        ' Install sets IsLeaf in place of a SubCommandsCollection.
        NetshRoutingIPRIP.Item(3).IsLeaf = True

        NetshRoutingIPRIP.Item(4).DisplayName = "Set"
        NetshRoutingIPRIP.Item(4).FullName = "Set Configuration Entry"
        NetshRoutingIPRIP.Item(4).Switch = "set"
        NetshRoutingIPRIP.Item(4).SyntaxPosition = 5
        NetshRoutingIPRIP.Item(4).Index = 4
        NetshRoutingIPRIP.Item(4).SubCommandsCollection = InitializeNetshRoutingIPRIPSetData()

        NetshRoutingIPRIP.Item(5).DisplayName = "Show"
        NetshRoutingIPRIP.Item(5).FullName = "Show Configuration Information"
        NetshRoutingIPRIP.Item(5).Switch = "show"
        NetshRoutingIPRIP.Item(5).SyntaxPosition = 5
        NetshRoutingIPRIP.Item(5).Index = 5
        NetshRoutingIPRIP.Item(5).SubCommandsCollection = InitializeNetshRoutingIPRIPShowData()

        NetshRoutingIPRIP.Item(6).DisplayName = "Uninstall"
        NetshRoutingIPRIP.Item(6).FullName = "Remove the Routing Protocol Under IP"
        NetshRoutingIPRIP.Item(6).Switch = "uninstall"
        NetshRoutingIPRIP.Item(6).SyntaxPosition = 5
        NetshRoutingIPRIP.Item(6).Index = 6
        NetshRoutingIPRIP.Item(6).ExecuteOnDBLClick = True
        NetshRoutingIPRIP.Item(6).IsLeaf = True

        NetshRoutingIPRIP.Item(7).DisplayName = "Help"
        ' Help has no FullName, and its switch is the bare "?" used at menu levels, while the
        ' parameter lists in this document use "/?".
        NetshRoutingIPRIP.Item(7).Switch = "?"
        NetshRoutingIPRIP.Item(7).SyntaxPosition = 6
        NetshRoutingIPRIP.Item(7).Index = 7
        NetshRoutingIPRIP.Item(7).ExecuteOnDBLClick = True

        ' Assigning to the function name sets the value that is returned.
        InitializeNetshRoutingIPRIPData = NetshRoutingIPRIP

    End Function

End Module
