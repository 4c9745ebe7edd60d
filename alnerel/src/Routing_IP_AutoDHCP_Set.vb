''' <summary>
''' Builds the three-entry collection under AutoDHCP Set: a Global command, an Interface command and
''' Help. Global and Interface each take their parameter lists from the Set Global and Set Interface
''' builders.
''' </summary>
Module Routing_IP_AutoDHCP_Set

Public Function InitializeNetshRoutingIPAutoDHCPSetData() As MyCommandItemCollection

    Dim cl As New MyCommandItemCollection

    ' Upper bound 2 gives slots 0 to 2, matching Count 3.
    ReDim cl.Item(2)
    cl.Count = 3
    cl.ExtractDataOfSelectedItemOnly = True
    cl.CurrentlySelectedItemIndex = -1
    cl.ParentName = "Netsh Routing"

    '*****************************************************************************************
    cl.Item(0).DisplayName = "Global"
    cl.Item(0).FullName = "Global Parameters used to Support DHCP Allocation"
    cl.Item(0).Switch = "global"
    cl.Item(0).SyntaxPosition = 6
    cl.Item(0).Index = 0
    cl.Item(0).ExecuteOnDBLClick = True
    ' Global both runs on double-click and has a child parameter list, whereas Interface has only
    ' the child list; none of the Set Global fields is marked IsRequired.
    cl.Item(0).SubCommandsCollection = InitializeNetshRoutingIPAutoDHCPSetGlobalData()

    '*****************************************************************************************
    cl.Item(1).DisplayName = "Interface"
    cl.Item(1).FullName = "Configures DHCP Allocator Parameters for the Specified Interface"
    cl.Item(1).Switch = "interface"
    cl.Item(1).SyntaxPosition = 6
    cl.Item(1).Index = 1
    cl.Item(1).SubCommandsCollection = InitializeNetshRoutingIPAutoDHCPSetInterfaceData()
    '*****************************************************************************************
    cl.Item(2).DisplayName = "Help"
    cl.Item(2).Switch = "?"
    cl.Item(2).SyntaxPosition = 6
    cl.Item(2).Index = 2
    cl.Item(2).ExecuteOnDBLClick = True

    InitializeNetshRoutingIPAutoDHCPSetData = cl

End Function

End Module
