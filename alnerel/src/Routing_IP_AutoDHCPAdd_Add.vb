''' <summary>
''' Builds the two-entry collection under AutoDHCP Add: an Exclusion command whose parameter list
''' comes from InitializeNetshRoutingIPAutoDHCPAddExclusionData, plus a Help entry that runs on
''' double-click.
''' </summary>
Module Routing_IP_AutoDHCPAdd_Add

Public Function InitializeNetshRoutingIPAutoDHCPAddData() As MyCommandItemCollection

    Dim cl As New MyCommandItemCollection

    ReDim cl.Item(1)
    cl.Count = 2
    cl.ExtractDataOfSelectedItemOnly = True
    cl.CurrentlySelectedItemIndex = -1
    cl.ParentName = "Netsh Routing"
    
    '*****************************************************************************************
    cl.Item(0).DisplayName = "Exclusion"
    cl.Item(0).FullName = "Add an IP Address Exclusion to the DHCP Allocator Scope"
    cl.Item(0).Switch = "exclusion"
    ' Position 6 is one deeper than the 5 used by the parent AutoDHCP collection, and both entries
    ' here share it.
    cl.Item(0).SyntaxPosition = 6
    cl.Item(0).Index = 0
    cl.Item(0).SubCommandsCollection = InitializeNetshRoutingIPAutoDHCPAddExclusionData()

    '*****************************************************************************************
    cl.Item(1).DisplayName = "Help"
    cl.Item(1).Switch = "?"
    cl.Item(1).SyntaxPosition = 6
    cl.Item(1).Index = 1
    cl.Item(1).ExecuteOnDBLClick = True

    InitializeNetshRoutingIPAutoDHCPAddData = cl

End Function

End Module
