''' <summary>
''' Builds the two-entry collection under AutoDHCP Delete: an Exclusion command, whose parameters
''' come from InitializeNetshRoutingIPAutoDHCPDeleteExclusionData, and a Help entry. It has the same
''' shape as the Add collection and differs only in the Exclusion FullName and the child builder.
''' </summary>
Module Routing_IP_AutoDHCP_Delete

Public Function InitializeNetshRoutingIPAutoDHCPDeleteData() As MyCommandItemCollection

    Dim cl As New MyCommandItemCollection

    ReDim cl.Item(1)
    cl.Count = 2
    cl.ExtractDataOfSelectedItemOnly = True
    cl.CurrentlySelectedItemIndex = -1
    cl.ParentName = "Netsh Routing"
    
    '*****************************************************************************************
    cl.Item(0).DisplayName = "Exclusion"
    cl.Item(0).FullName = "Deletes an IP Address Previously Excluded from the DHCP Allocator Scope"
    cl.Item(0).Switch = "exclusion"
    cl.Item(0).SyntaxPosition = 6
    cl.Item(0).Index = 0
    ' The builder runs here, so the leaf parameter list is constructed together with this
    ' collection.
    cl.Item(0).SubCommandsCollection = InitializeNetshRoutingIPAutoDHCPDeleteExclusionData()

    '*****************************************************************************************
    cl.Item(1).DisplayName = "Help"
    cl.Item(1).Switch = "?"
    cl.Item(1).SyntaxPosition = 6
    cl.Item(1).Index = 1
    cl.Item(1).ExecuteOnDBLClick = True

    InitializeNetshRoutingIPAutoDHCPDeleteData = cl

End Function

End Module
