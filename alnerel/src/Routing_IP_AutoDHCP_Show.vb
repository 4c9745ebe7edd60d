''' <summary>
''' Builds the three-entry collection under AutoDHCP Show. Global needs no parameters and runs as a
''' leaf on double-click, Interface takes its parameters from the Show Interface builder, and Help
''' comes last.
''' </summary>
Module Routing_IP_AutoDHCP_Show

Public Function InitializeNetshRoutingIPAutoDHCPShowData() As MyCommandItemCollection

    Dim cl As New MyCommandItemCollection

    ' Upper bound 2 gives the three slots that Count 3 declares.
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
    ' Unlike the Global entry of the Set collection, this one is a leaf with no
    ' SubCommandsCollection.
    cl.Item(0).IsLeaf = True
    '*****************************************************************************************
    cl.Item(1).DisplayName = "Interface"
    cl.Item(1).FullName = "DHCP Allocator Parameters for the Specified Interface"
    cl.Item(1).Switch = "interface"
    cl.Item(1).SyntaxPosition = 6
    cl.Item(1).Index = 1
    cl.Item(1).SubCommandsCollection = InitializeNetshRoutingIPAutoDHCPShowInterfaceData()
    '*****************************************************************************************
    cl.Item(2).DisplayName = "Help"
    cl.Item(2).Switch = "?"
    cl.Item(2).SyntaxPosition = 6
    cl.Item(2).Index = 2
    cl.Item(2).ExecuteOnDBLClick = True

    InitializeNetshRoutingIPAutoDHCPShowData = cl

End Function

End Module
