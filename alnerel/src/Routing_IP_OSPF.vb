''' <summary>
''' Builds the command level for OSPF under "Netsh Routing IP" as an eight-entry
''' MyCommandItemCollection, where each entry holds a display name, the netsh switch text and a
''' syntax position. Add, Delete, Dump, Set and Show get their child collections by calling other
''' builder functions here. Because of those calls, the whole OSPF subtree is built eagerly when
''' this function runs. Install and Uninstall are flagged as leaves and have no child collection.
''' </summary>
Module Routing_IP_OSPF
    '-----------------------------------------------------------------------
    Function InitializeNetshRoutingIPOSPFData() As MyCommandItemCollection
        Dim aNetshRoutingIPOSPFItemCollection As MyCommandItemCollection
        With aNetshRoutingIPOSPFItemCollection
            ' ReDim .Item(7) creates slots 0 to 7, which is eight entries. Count is set on its own
            ' line, so keep it equal to the array length whenever an entry is added or removed.
            ReDim .Item(7)
            .Count = 8
            .ExtractDataOfSelectedItemOnly = True
            ' -1 is outside the slot range 0 to 7, so no entry starts out selected.
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh Routing IP"

            .Item(0).DisplayName = "Add"
            .Item(0).FullName = "Add Configuration Entry"
            .Item(0).Switch = "add"
            .Item(0).SyntaxPosition = CommandSyntaxChildLevelTab._5_LevelsTab_
            ' Each entry's Index repeats its array slot, and later entries keep that pattern.
            .Item(0).Index = 0
            ' The Add builder runs now, and its finished collection is stored in this entry.
            .Item(0).SubCommandsCollection = InitializeNetshRoutingIPOSPFAddData()

            .Item(1).DisplayName = "Delete"
            .Item(1).FullName = "Delete Configuration Entry"
            .Item(1).Switch = "delete"
            .Item(1).SyntaxPosition = CommandSyntaxChildLevelTab._5_LevelsTab_
            .Item(1).Index = 1
            .Item(1).SubCommandsCollection = InitializeNetshRoutingIPOSPFDeleteData()

            .Item(2).DisplayName = "Dump"
            .Item(2).FullName = "Display Configuration Script"
            .Item(2).Switch = "dump"
            .Item(2).SyntaxPosition = CommandSyntaxChildLevelTab._5_LevelsTab_
            .Item(2).Index = 2
            'Execute this command if double-clicked
            .Item(2).ExecuteOnDBLClick = True
            ' Dump runs on double-click and also carries a child collection from its own builder.
            .Item(2).SubCommandsCollection = InitializeNetshRoutingIPOSPFDumpData()

            .Item(3).DisplayName = "Install"
            .Item(3).FullName = "Install the Routing Protocol Under IP"
            .Item(3).Switch = "install"
            .Item(3).SyntaxPosition = CommandSyntaxChildLevelTab._5_LevelsTab_
            .Item(3).Index = 3
            'Execute this command if double-clicked
            .Item(3).ExecuteOnDBLClick = True
            ' Install has no SubCommandsCollection, and IsLeaf marks it as the end of its path.
            .Item(3).IsLeaf = True

            .Item(4).DisplayName = "Set"
            .Item(4).FullName = "Set Configuration Entry"
            .Item(4).Switch = "set"
            .Item(4).SyntaxPosition = CommandSyntaxChildLevelTab._5_LevelsTab_
            .Item(4).Index = 4
            .Item(4).SubCommandsCollection = InitializeNetshRoutingIPOSPFSetData()

            .Item(5).DisplayName = "Show"
            .Item(5).FullName = "Show Configuration Information"
            .Item(5).Switch = "show"
            .Item(5).SyntaxPosition = CommandSyntaxChildLevelTab._5_LevelsTab_
            .Item(5).Index = 5
            .Item(5).SubCommandsCollection = InitializeNetshRoutingIPOSPFShowData()

            .Item(6).DisplayName = "Uninstall"
            .Item(6).FullName = "Remove the Routing Protocol Under IP"
            .Item(6).Switch = "uninstall"
            .Item(6).SyntaxPosition = CommandSyntaxChildLevelTab._5_LevelsTab_
            .Item(6).Index = 6
            'Execute this command if double-clicked
            .Item(6).ExecuteOnDBLClick = True
            ' Uninstall follows the same pattern as Install: it runs on double-click, has the leaf
            ' flag and has no child collection.
            .Item(6).IsLeaf = True

            .Item(7).DisplayName = "Help"
            .Item(7).Switch = "?"
            ' Help sits at syntax position 6, one level deeper than the other seven entries, which
            ' use 5.
            .Item(7).SyntaxPosition = CommandSyntaxChildLevelTab._6_LevelsTab_
            .Item(7).Index = 7
            'Execute this command if double-clicked
            .Item(7).ExecuteOnDBLClick = True

        End With
        ' The result is returned by assigning it to the function's own name.
        InitializeNetshRoutingIPOSPFData = aNetshRoutingIPOSPFItemCollection
    End Function
    '-----------------------------------------------------------------------
End Module
