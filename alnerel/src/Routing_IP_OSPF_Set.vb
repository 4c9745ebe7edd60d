' Builds the menu level for the OSPF set command, made of seven entries. Each entry has a display
' label and a switch word. Six entries get a nested collection from another initializer, so one
' call to this function builds the whole subtree at once. The last entry is a help item with no
' children. All seven share one SyntaxPosition.
Option Strict On
Option Explicit On

Module Routing_IP_OSPF_Set

    Public Function InitializeNetshRoutingIPOSPFSetData() As MyCommandItemCollection

        Dim retColl As New MyCommandItemCollection
        ' ReDim Item(6) gives slots 0 to 6. Count is set to 7 by hand on the next line and must
        ' stay equal to that number of slots.
        ReDim retColl.Item(6)
        retColl.Count = 7
        retColl.ExtractDataOfSelectedItemOnly = True
        ' -1 lies outside the valid slots 0 to 6, so no entry starts out selected.
        retColl.CurrentlySelectedItemIndex = -1
        retColl.ParentName = "Netsh Routing IP OSPF Set"

        retColl.Item(0).DisplayName = "Area"
        retColl.Item(0).Switch = "area"
        ' Every entry here uses SyntaxPosition 6. The leaf collections built by the initializers
        ' below place their own fields from 7 or 8 onward.
        retColl.Item(0).SyntaxPosition = 6
        retColl.Item(0).Index = 0
        ' The nested collection is built at once by calling its initializer, not on first use.
        retColl.Item(0).SubCommandsCollection = InitializeNetshRoutingIPOSPFSetAreaData()

        retColl.Item(1).DisplayName = "Global"
        retColl.Item(1).Switch = "global"
        retColl.Item(1).SyntaxPosition = 6
        retColl.Item(1).Index = 1
        retColl.Item(1).SubCommandsCollection = InitializeNetshRoutingIPOSPFSetGlobalData()

        retColl.Item(2).DisplayName = "Interface"
        retColl.Item(2).Switch = "interface"
        retColl.Item(2).SyntaxPosition = 6
        retColl.Item(2).Index = 2
        retColl.Item(2).SubCommandsCollection = InitializeNetshRoutingIPOSPFSetInterfaceData()

        retColl.Item(3).DisplayName = "Protocol filter"
        retColl.Item(3).Switch = "protofilter"
        retColl.Item(3).SyntaxPosition = 6
        retColl.Item(3).Index = 3
        retColl.Item(3).SubCommandsCollection = InitializeNetshRoutingIPOSPFSetProtoFilterData()

        retColl.Item(4).DisplayName = "Route filter"
        retColl.Item(4).Switch = "routefilter"
        retColl.Item(4).SyntaxPosition = 6
        retColl.Item(4).Index = 4
        retColl.Item(4).SubCommandsCollection = InitializeNetshRoutingIPOSPFSetRouteFilterData()

        retColl.Item(5).DisplayName = "Virt interface"
        ' Only this entry sets FullName as well as the shorter DisplayName.
        retColl.Item(5).FullName = "Virtual Interface"
        retColl.Item(5).Switch = "virtif"
        retColl.Item(5).SyntaxPosition = 6
        retColl.Item(5).Index = 5
        retColl.Item(5).SubCommandsCollection = InitializeNetshRoutingIPOSPFSetVirtInterfaceData()

        retColl.Item(6).DisplayName = "Help"
        retColl.Item(6).Switch = "?"
        retColl.Item(6).SyntaxPosition = 6
        retColl.Item(6).Index = 6
        ' The help entry gets no SubCommandsCollection and is marked to run on double-click
        ' instead.
        retColl.Item(6).ExecuteOnDBLClick = True

        InitializeNetshRoutingIPOSPFSetData = retColl
    End Function

End Module
