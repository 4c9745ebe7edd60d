Option Explicit On 
Option Strict On

Module Netsh_Routing_IPX_Show

    ''' <summary>
    ''' Each subcommand except Global and Help gets a list built by its own Initialize function, so
    ''' every call here builds each show leaf list anew.
    ''' </summary>
    Function InitializeNetshRoutingIPXShowData() As MyCommandItemCollection
        Dim _MyCommandItemCollection As New MyCommandItemCollection
        With _MyCommandItemCollection
            ' Fields are written straight into the array slots, so ReDim must run before them.
            ' Count 8 matches upper bound 7.
            ReDim .Item(7)
            .Count = 8
            ' Only this branch list sets ExtractDataOfSelectedItemOnly to True, while the leaf
            ' lists it holds set it False.
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1

            'since this is a branch, the information will be stored in the sub object
            If 1 = 1 Then
                .Item(0).DisplayName = "Filter"
                .Item(0).Switch = "filter"
                ' All seven subcommand keywords share position 5 and Help takes 6, so any leaf
                ' parameter, from 7 up, follows the chosen keyword.
                .Item(0).SyntaxPosition = 5
                .Item(0).Index = 0
                .Item(0).SubCommandsCollection = InitializeNetshRoutingIPXShowFilterData()

                .Item(1).DisplayName = "Global"
                .Item(1).Switch = "global"
                .Item(1).SyntaxPosition = 5
                .Item(1).Index = 1
                .Item(1).ExecuteOnDBLClick = True
                ' Global is the only item marked IsLeaf and the only subcommand with no
                ' SubCommandsCollection.
                .Item(1).IsLeaf = True

                .Item(2).DisplayName = "Interface"
                .Item(2).Switch = "interface"
                .Item(2).SyntaxPosition = 5
                .Item(2).Index = 2
                .Item(2).ExecuteOnDBLClick = True
                .Item(2).SubCommandsCollection = InitializeNetshRoutingIPXShowInterfaceData()

                .Item(3).DisplayName = "Route"
                .Item(3).Switch = "route"
                .Item(3).SyntaxPosition = 5
                .Item(3).Index = 3
                .Item(3).ExecuteOnDBLClick = True
                .Item(3).SubCommandsCollection = InitializeNetshRoutingIPXShowRouteData()

                .Item(4).DisplayName = "Service"
                .Item(4).Switch = "service"
                .Item(4).SyntaxPosition = 5
                .Item(4).Index = 4
                .Item(4).ExecuteOnDBLClick = True
                .Item(4).SubCommandsCollection = InitializeNetshRoutingIPXShowServiceData()

                .Item(5).DisplayName = "Static route"
                .Item(5).Switch = "staticroute"
                .Item(5).SyntaxPosition = 5
                .Item(5).Index = 5
                ' Static route and static service, like Filter, leave ExecuteOnDBLClick unset,
                ' while Global, Interface, Route, Service and Help set it.
                .Item(5).SubCommandsCollection = InitializeNetshRoutingIPXShowStaticRouteData()

                .Item(6).DisplayName = "Static service"
                .Item(6).Switch = "staticservice"
                .Item(6).SyntaxPosition = 5
                .Item(6).Index = 6
                .Item(6).SubCommandsCollection = InitializeNetshRoutingIPXShowStaticServiceData()

                .Item(7).DisplayName = "Help"
                ' This Help uses the switch ? at position 6, while each leaf list adds its own /?
                ' item after its last parameter.
                .Item(7).Switch = "?"
                .Item(7).SyntaxPosition = 6
                .Item(7).Index = 7
                .Item(7).ExecuteOnDBLClick = True
            End If
        End With
        Return _MyCommandItemCollection

    End Function
End Module
