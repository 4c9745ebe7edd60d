''' <summary>
''' Builds the top command menu for IGMP under netsh routing IP: eight entries, each with a display
''' label, a longer description and the switch word for its command. Add, delete, dump, set and show
''' get their child menus by calling the matching builder function right here, so the children are
''' built during this call rather than later. Calling the show builder in turn runs the six show
''' form builders. Install and uninstall have no children and are marked as leaves, and the last
''' entry is the help switch.
''' </summary>
Module Routing_IP_IGMP
    Public Function InitializeNetshRoutingIPIGMPData() As MyCommandItemCollection
        Dim _IPCommandData As MyCommandItemCollection
        With _IPCommandData
            ' The array bound is the highest index, not the length: bound 7 gives eight slots, 0
            ' through 7, which is why Count below is 8; adding an entry means raising both
            ' together.
            .Item = New MyCommandItem(7) {}
            .Count = 8
            .ExtractDataOfSelectedItemOnly = True
            ' Starts at -1, which matches none of the Index values 0 to 7 set below.
            .CurrentlySelectedItemIndex = -1

            .ParentName = "Netsh Routing"

            .Item(0).DisplayName = "Add"
            .Item(0).FullName = "Add Configuration Entry"
            .Item(0).Switch = "add"
            .Item(0).SyntaxPosition = 5
            ' Each Index repeats the item's own array position; keep them equal when reordering
            ' entries.
            .Item(0).Index = 0
            .Item(0).SubCommandsCollection = InitializeNetshRoutingIPIGMPAddData()

            .Item(1).DisplayName = "Delete"
            .Item(1).FullName = "Delete Configuration Entry"
            .Item(1).Switch = "delete"
            .Item(1).SyntaxPosition = 5
            .Item(1).Index = 1
            .Item(1).SubCommandsCollection = InitializeNetshRoutingIPIGMPDeleteData()

            .Item(2).DisplayName = "Dump"
            .Item(2).FullName = "Display Configuration Script"
            .Item(2).Switch = "dump"
            .Item(2).SyntaxPosition = 5
            .Item(2).Index = 2
            .Item(2).ExecuteOnDBLClick = True
            .Item(2).SubCommandsCollection = InitializeNetshRoutingIPIGMPDumpData()

            .Item(3).DisplayName = "Install"
            .Item(3).FullName = "Install the Routing Protocol Under IP"
            .Item(3).Switch = "install"
            .Item(3).SyntaxPosition = 5
            .Item(3).Index = 3
            .Item(3).ExecuteOnDBLClick = True
            .Item(3).IsLeaf = True

            .Item(4).DisplayName = "Set"
            .Item(4).FullName = "Set Configuration Entry"
            .Item(4).Switch = "set"
            .Item(4).SyntaxPosition = 5
            .Item(4).Index = 4
            .Item(4).SubCommandsCollection = InitializeNetshRoutingIPIGMPSetData()

            .Item(5).DisplayName = "Show"
            .Item(5).FullName = "Show Configuration Information"
            .Item(5).Switch = "show"
            .Item(5).SyntaxPosition = 5
            .Item(5).Index = 5
            .Item(5).SubCommandsCollection = InitializeNetshRoutingIPIGMPShowData()

            .Item(6).DisplayName = "Uninstall"
            .Item(6).FullName = "Remove the Routing Protocol Under IP"
            .Item(6).Switch = "uninstall"
            .Item(6).SyntaxPosition = 5
            .Item(6).Index = 6
            .Item(6).ExecuteOnDBLClick = True
            .Item(6).IsLeaf = True

            .Item(7).DisplayName = "Help"
            .Item(7).Switch = "?"
            ' Help sits one SyntaxPosition later than the other seven entries, which all use 5.
            .Item(7).SyntaxPosition = 6
            .Item(7).Index = 7
            .Item(7).ExecuteOnDBLClick = True
        End With

        Return _IPCommandData
    End Function

End Module
