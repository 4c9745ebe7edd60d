''' <summary>
''' Builds the command collection for the Netsh routing IP AutoDHCP branch. It holds eight
''' alternatives at syntax position 5, whose Switch words are add, delete, dump, install, set, show,
''' uninstall and ?. Add, Delete, Set and Show get child collections by calling their builder
''' functions, which build the deeper levels in turn, so one call produces the whole AutoDHCP tree.
''' Dump, Install, Uninstall and Help have no children and are flagged to run on double-click.
''' </summary>
Module Routing_IP_AutoDHCP

Public Function InitializeNetshRoutingIPAutoDHCPData() As MyCommandItemCollection

    Dim cl As New MyCommandItemCollection

    ' ReDim with upper bound 7 creates slots 0 to 7, so Count is 8; adding an entry means raising
    ' both together.
    ReDim cl.Item(7)
    cl.Count = 8
    cl.ExtractDataOfSelectedItemOnly = True
    ' -1 lies outside 0 to 7, so no entry starts out selected.
    cl.CurrentlySelectedItemIndex = -1
    cl.ParentName = "Netsh Routing"

    '*****************************************************************************************
    cl.Item(0).DisplayName = "Add"
    cl.Item(0).FullName = "Add Configuration Entry"
    cl.Item(0).Switch = "add"
    cl.Item(0).SyntaxPosition = 5
    cl.Item(0).Index = 0
    ' The child builder runs right away, so the Add subtree exists as soon as this collection
    ' does.
    cl.Item(0).SubCommandsCollection = InitializeNetshRoutingIPAutoDHCPAddData()

    '*****************************************************************************************
    cl.Item(1).DisplayName = "Delete"
    cl.Item(1).FullName = "Delete Configuration Entry"
    cl.Item(1).Switch = "delete"
    cl.Item(1).SyntaxPosition = 5
    cl.Item(1).Index = 1
    cl.Item(1).SubCommandsCollection = InitializeNetshRoutingIPAutoDHCPDeleteData()

    '*****************************************************************************************
    cl.Item(2).DisplayName = "Dump"
    cl.Item(2).FullName = "Display Configuration Script"
    cl.Item(2).Switch = "dump"
    cl.Item(2).SyntaxPosition = 5
    cl.Item(2).Index = 2
    cl.Item(2).ExecuteOnDBLClick = True

    '*****************************************************************************************
    cl.Item(3).DisplayName = "Install"
    cl.Item(3).FullName = "Install the Routing Protocol Under IP"
    cl.Item(3).Switch = "install"
    cl.Item(3).SyntaxPosition = 5
    cl.Item(3).Index = 3
    cl.Item(3).ExecuteOnDBLClick = True
    ' Install is both a double-click item and a leaf, while Dump above is a double-click item
    ' without the IsLeaf flag.
    cl.Item(3).IsLeaf = True

    '*****************************************************************************************
    cl.Item(4).DisplayName = "Set"
    cl.Item(4).FullName = "Set Configuration Entry"
    cl.Item(4).Switch = "set"
    cl.Item(4).SyntaxPosition = 5
    cl.Item(4).Index = 4
    cl.Item(4).SubCommandsCollection = InitializeNetshRoutingIPAutoDHCPSetData()

    '*****************************************************************************************
    cl.Item(5).DisplayName = "Show"
    cl.Item(5).FullName = "Show Configuration Information"
    cl.Item(5).Switch = "show"
    cl.Item(5).SyntaxPosition = 5
    cl.Item(5).Index = 5
    cl.Item(5).SubCommandsCollection = InitializeNetshRoutingIPAutoDHCPShowData()

    '*****************************************************************************************
    cl.Item(6).DisplayName = "Uninstall"
    cl.Item(6).FullName = "Remove the Routing Protocol Under IP"
    cl.Item(6).Switch = "uninstall"
    cl.Item(6).SyntaxPosition = 5
    cl.Item(6).Index = 6
    cl.Item(6).ExecuteOnDBLClick = True
    cl.Item(6).IsLeaf = True

    '*****************************************************************************************
    cl.Item(7).DisplayName = "Help"
    ' Help has no FullName, and its Switch is the bare ?, as in the Help entries of the Add,
    ' Delete, Set and Show collections.
    cl.Item(7).Switch = "?"
    cl.Item(7).SyntaxPosition = 5
    cl.Item(7).Index = 7
    cl.Item(7).ExecuteOnDBLClick = True

    InitializeNetshRoutingIPAutoDHCPData = cl

End Function

End Module
