''' <summary>
''' Builds the four-entry menu that sits under the RIP set command: flags, global, interface and a
''' help entry. Each of the three non-help entries gets its child collection by calling another
''' initializer while this menu is built, so building it also builds the whole set subtree,
''' including the fifteen-parameter interface collection defined beside it. The menu has
''' ExtractDataOfSelectedItemOnly on, unlike the parameter collections below it, and starts with no
''' entry selected.
''' </summary>
Module Routing_IP_RIP_Set

    Public Function InitializeNetshRoutingIPRIPSetData() As MyCommandItemCollection

        ' The function name doubles as its return variable here; ReDim to upper bound 3 gives four
        ' slots, 0 to 3, which must agree with the Count of 4 on the next line.
        ReDim Initializenetshroutingipripsetdata.Item(3)
        Initializenetshroutingipripsetdata.Count = 4
        Initializenetshroutingipripsetdata.ExtractDataOfSelectedItemOnly = True
        ' -1 lies outside the slots 0 to 3, so no entry starts selected.
        Initializenetshroutingipripsetdata.CurrentlySelectedItemIndex = -1
        Initializenetshroutingipripsetdata.ParentName = "Netsh Routing IP RIP Set"

        Initializenetshroutingipripsetdata.Item(0).DisplayName = "Flags"
        Initializenetshroutingipripsetdata.Item(0).FullName = "RIP-related flags for a specified interface"
        Initializenetshroutingipripsetdata.Item(0).Switch = "flags"
        Initializenetshroutingipripsetdata.Item(0).SyntaxPosition = 6
        Initializenetshroutingipripsetdata.Item(0).Index = 0
        ' All three branch entries share SyntaxPosition 6, one step before the interface
        ' parameters, which start at 7.
        Initializenetshroutingipripsetdata.Item(0).SubCommandsCollection = InitializeNetshRoutingIPRIPSetFlagsData()

        Initializenetshroutingipripsetdata.Item(1).DisplayName = "Global"
        Initializenetshroutingipripsetdata.Item(1).FullName = "global RIP parameters"
        Initializenetshroutingipripsetdata.Item(1).Switch = "global"
        Initializenetshroutingipripsetdata.Item(1).SyntaxPosition = 6
        Initializenetshroutingipripsetdata.Item(1).Index = 1
        Initializenetshroutingipripsetdata.Item(1).SubCommandsCollection = InitializeNetshRoutingIPRIPSetGlobalData()

        Initializenetshroutingipripsetdata.Item(2).DisplayName = "Interface"
        Initializenetshroutingipripsetdata.Item(2).FullName = "configure RIP on a specified interface"
        Initializenetshroutingipripsetdata.Item(2).Switch = "interface"
        Initializenetshroutingipripsetdata.Item(2).SyntaxPosition = 6
        Initializenetshroutingipripsetdata.Item(2).Index = 2
        Initializenetshroutingipripsetdata.Item(2).SubCommandsCollection = InitializeNetshRoutingIPRIPSetInterfaceData()

        Initializenetshroutingipripsetdata.Item(3).DisplayName = "Help"
        Initializenetshroutingipripsetdata.Item(3).Switch = "?"
        Initializenetshroutingipripsetdata.Item(3).SyntaxPosition = 6
        Initializenetshroutingipripsetdata.Item(3).Index = 3
        ' Help has no FullName and no child collection, and it is the only entry in this menu
        ' marked to run on double-click.
        Initializenetshroutingipripsetdata.Item(3).ExecuteOnDBLClick = True

        Return Initializenetshroutingipripsetdata

    End Function

End Module
